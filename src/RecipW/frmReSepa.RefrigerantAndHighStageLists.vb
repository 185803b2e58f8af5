' Handles refrigerant and stage-setting changes on the separator form. Each refrigerant path runs
' the same sequence: fill cboRef (from gobjRefrigerant.ZList_Refprop, or from ZList in REFPROP or
' REF mode), recompute pressures from the stored temperatures, then rebuild both load combos. It
' then checks the high and low stage models, and only runs modChkPd/modChkPs and cmdCalc_Change if
' no message text was read. The Change* routines reselect the combo item that matches a stored
' form field and call that combo's handler. Afterwards they write the saved field values back, so
' the handler's changes to those fields do not last.
Option Strict Off
Option Explicit On

Imports CalroLio.Common
Namespace RecipW
Partial Friend Class frmReSepa
    Inherits System.Windows.Forms.Form

    Private Sub cboRef_SelectedIndexChanged_Event()

        ' Receives the result of RcRefModelChk; only the value 0 leads to a message being read.
        Dim intErr As Short
        Dim strWordCycle As String = String.Empty
        Dim strWhatC As String = String.Empty
        Dim strRData As String
        Dim strPC As String
        Dim strPE As String

        strWhatC = ""              '----- [Word]СvПХ
        strWordCycle = ""
        strRData = ""

        frmResultFalse()
        frmTxtInitialize()
        '-----UP-----
        mstrRef = Trim(cboRef.Text)        '//// добавлена очистка коды рабочей среды от лишних пробелов

        strPC = Trim(cboPc.Text)        '//// добавлена очистка текста единиц измерения Сепаратора от лишних пробелов
        strPE = Trim(cboPe.Text)

        ' Pressures are derived from the stored temperatures msngTc and msngTe for the newly
        ' selected refrigerant. The temperatures stay fixed and the pressures follow the
        ' refrigerant.
        msngPc = gobjRefrigerant.Zpres(mstrRef, msngTc)
        msngPe = gobjRefrigerant.Zpres(mstrRef, msngTe)

        ' The pressure is converted to the unit chosen in cboPc or cboPe before it is rounded for
        ' display, so the text boxes always match their unit combos.
        txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPC, msngPc), "Off", strPC)
        txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPE, msngPe), "Off", strPE)


        ' The cylinder count must be read before RcLoadCboSetting, because the load list is built
        ' from refrigerant, series and cylinder. The load is read only after the combo has been
        ' refilled.
        mintCylL = CShort(cboCylL.Text)
        RcLoadCboSetting(cboLoadL, mstrRef, mstrSeriL, mintCylL)
        mintLoadL = CShort(cboLoadL.Text)

        mintCylH = CShort(cboCylH.Text)
        RcLoadCboSetting(cboLoadH, mstrRef, mstrSeriH, mintCylH)
        mintLoadH = CShort(cboLoadH.Text)
        '\=================================word reading==============================================

        If mnuProtect.Checked = False Then
            strWhatC = ""              '----- [Word]СvПХ
            strWordCycle = ""
            ' The CRLF is used only as a separator when both stage messages are present.
            strRData = Chr(13) & Chr(10)

            ' High stage is checked first, with mstrSeriH and mintCylH; a zero intErr reads
            ' message entry 255 from gstrMainWordFile.
            Call gobjRar4.RcRefModelChk(gintInitFile, Trim(cboRef.Text), mstrSeriH, mintCylH, intErr)
            If intErr = 0 Then
                strWordCycle = modWordReading(gstrMainWordFile, 255)
            End If

            ' Low stage check with mstrSeriL and mintCylL; intErr is reused, so only this call's
            ' result decides the branch.
            Call gobjRar4.RcRefModelChk(gintInitFile, Trim(cboRef.Text), mstrSeriL, mintCylL, intErr)
            If intErr = 0 Then
                strWhatC = modWordReading(gstrMainWordFile, 256) '   «

                If strWordCycle <> "" Then
                    ' With high text "A" and low text "B", the result is "A" & vbCrLf & "B"; with
                    ' only one, that one is used alone.
                    strWordCycle = strWordCycle & strRData & strWhatC
                Else
                    strWordCycle = strWhatC
                End If
            End If

            ' Leaving here skips the pressure checks and the recalculation whenever either stage
            ' produced message text.
            If strWordCycle <> "" Then Exit Sub '  Цикл word ЗАД
        End If

        '\=================================word reading==============================================

        '-----300ºCв«¥Ѓe-----
        modChkPd(txtPc, txtTc, mnuProtect, strPC, Trim(cboTc.Text), msngPc, msngTc, msngDrPd, mstrRef, mstrSeriH, mintCylH, CShort(Mid(CStr(gintInitFile), 2, 1)))

        '-----(BH)◆«ПЖ°Х
        modChkPs(txtPe, txtTe, mnuProtect, strPE, Trim(cboTe.Text), msngPe, msngTe, msngDrPs, mstrRef, mstrSeriL, mintCylL, CShort(Mid(CStr(gintInitFile), 2, 1)))


        ' cmdCalc_Change runs only when gflgCalc is True, so results are refreshed after the
        ' inputs change.
        If gflgCalc = True Then cmdCalc_Change()
    End Sub

    '-----------------------------------------------------------------------------
    '   êåÄå°
    '-----------------------------------------------------------------------------
    Private Sub AddRefpropB()

        Dim intErr As Short
        Dim strWordCycle As String = String.Empty
        Dim strWhatC As String = String.Empty
        Dim strRData As String
        Dim strPC As String
        Dim strPE As String
        Dim strTest() As String

        Dim vntModelList As String
        Dim intRef As Integer

        ' The wait cursor is reset on both exits: at the early return after message text, and at
        ' the normal end.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        mnuRefpropB.Checked = True

        cboRef.Items.Clear()

        ' The list is tab-separated; empty entries, for example from a trailing tab, are skipped
        ' below.
        vntModelList = gobjRefrigerant.ZList_Refprop


        strTest = vntModelList.Split(vbTab)
        For intRef = 0 To strTest.Length - 1

            If strTest(intRef) = String.Empty Then
            Else
                cboRef.Items.Add(strTest(intRef))
            End If

        Next intRef
        ' The first item is selected only when the list is not empty, so cboRef.Text is read from
        ' a selected item when items exist.
        If cboRef.Items.Count > 0 Then cboRef.SelectedIndex = 0

        strWhatC = ""              '----- [Word]СvПХ
        strWordCycle = ""
        strRData = ""

        frmResultFalse()
        frmTxtInitialize()
        '-----UP-----
        mstrRef = Trim(cboRef.Text)        '//// добавлена очистка коды рабочей среды от лишних пробелов

        strPC = Trim(cboPc.Text)        '//// добавлена очистка текста единиц измерения Сепаратора от лишних пробелов
        strPE = Trim(cboPe.Text)

        ' Same recomputation as the manual selection path, now with the first REFPROP list item as
        ' the refrigerant.
        msngPc = gobjRefrigerant.Zpres(mstrRef, msngTc)
        msngPe = gobjRefrigerant.Zpres(mstrRef, msngTe)

        txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPC, msngPc), "Off", strPC)
        txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPE, msngPe), "Off", strPE)


        mintCylL = CShort(cboCylL.Text)
        RcLoadCboSetting(cboLoadL, mstrRef, mstrSeriL, mintCylL)
        mintLoadL = CShort(cboLoadL.Text)

        mintCylH = CShort(cboCylH.Text)
        RcLoadCboSetting(cboLoadH, mstrRef, mstrSeriH, mintCylH)
        mintLoadH = CShort(cboLoadH.Text)
        '\=================================word reading==============================================

        If mnuProtect.Checked = False Then
            strWhatC = ""              '----- [Word]СvПХ
            strWordCycle = ""
            strRData = Chr(13) & Chr(10)

            Call gobjRar4.RcRefModelChk(gintInitFile, Trim(cboRef.Text), mstrSeriH, mintCylH, intErr)
            If intErr = 0 Then
                strWordCycle = modWordReading(gstrMainWordFile, 255)
            End If

            Call gobjRar4.RcRefModelChk(gintInitFile, Trim(cboRef.Text), mstrSeriL, mintCylL, intErr)
            If intErr = 0 Then
                strWhatC = modWordReading(gstrMainWordFile, 256) '   «

                If strWordCycle <> "" Then
                    strWordCycle = strWordCycle & strRData & strWhatC
                Else
                    strWordCycle = strWhatC
                End If
            End If

            ' Reset before the early Exit Sub, because the normal cursor reset at the end would
            ' not be reached.
            If strWordCycle <> "" Then System.Windows.Forms.Cursor.Current = Cursors.Default  ' Цикл word ЗАД

            If strWordCycle <> "" Then Exit Sub
        End If

        '\=================================word reading==============================================

        '-----300ºCв«¥Ѓe-----
        modChkPd(txtPc, txtTc, mnuProtect, strPC, Trim(cboTc.Text), msngPc, msngTc, msngDrPd, mstrRef, mstrSeriH, mintCylH, CShort(Mid(CStr(gintInitFile), 2, 1)))

        '-----(BH)◆«ПЖ°Х
        modChkPs(txtPe, txtTe, mnuProtect, strPE, Trim(cboTe.Text), msngPe, msngTe, msngDrPs, mstrRef, mstrSeriL, mintCylL, CShort(Mid(CStr(gintInitFile), 2, 1)))


        If gflgCalc = True Then cmdCalc_Change()

        Me.Refresh()

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    '-----------------------------------------------------------------------------
    '   ADD [RefProp]
    '-----------------------------------------------------------------------------
    Private Sub AddRefprop()

        Dim intErr As Short
        Dim strWhatC As String

        Dim strWordCycle As String = String.Empty
        Dim strRData As String
        Dim strPC As String
        Dim strPE As String

        Dim strModelList As String
        Dim strTest() As String
        Dim intRef As Integer


        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' The REFPROP flag is set on gobjRefrigerant first and then copied to all five gobjRar
        ' objects, so every calculation object works in the same mode.
        With gobjRefrigerant
            .FlgRefprop = True

            gobjRar1.FlgRefprop = .FlgRefprop
            gobjRar2.FlgRefprop = .FlgRefprop
            gobjRar3.FlgRefprop = .FlgRefprop
            gobjRar4.FlgRefprop = .FlgRefprop
            gobjRar5.FlgRefprop = .FlgRefprop
        End With

        With gobjRefrigerant
            ' The version comes from gintRefpVer and flows through gintRefpropVer and
            ' gobjRefrigerant to the five gobjRar objects.
            gintRefpropVer = gintRefpVer
            .intRefpropVer = gintRefpropVer

            gobjRar1.intRefpropVer = .intRefpropVer
            gobjRar2.intRefpropVer = .intRefpropVer
            gobjRar3.intRefpropVer = .intRefpropVer
            gobjRar4.intRefpropVer = .intRefpropVer
            gobjRar5.intRefpropVer = .intRefpropVer

        End With

        gflgRefprop = True
        ' Once REFPROP is on, mnuRef is disabled and mnuRefpropB becomes available.
        mnuRef.Enabled = False  'ref 押下無効
        mnuRefpropB.Enabled = True
        mnuRefprop.Checked = True

        cboRef.Items.Clear()

        With gobjRefrigerant
            ' This path fills the combo from ZList, not from ZList_Refprop as AddRefpropB does.
            strModelList = gobjRefrigerant.ZList

            strTest = strModelList.Split(vbTab)
            For intRef = 0 To strTest.Length - 1

                If strTest(intRef) = String.Empty Then
                Else
                    cboRef.Items.Add(strTest(intRef))
                End If

            Next intRef
            ' Unlike AddRefpropB, the first item is selected without checking the count first.
            cboRef.SelectedIndex = 0

        End With

        '----- REFPROP Mode Color Change  -----
        cboRef.Items.RemoveAt(4)
        cboRef.BackColor = System.Drawing.Color.Cyan


        strWhatC = ""              '----- [Word]СvПХ
        strWordCycle = ""
        strRData = ""

        frmResultFalse()
        frmTxtInitialize()

        '-----UP-----
        mstrRef = Trim(cboRef.Text)        '//// добавлена очистка коды рабочей среды от лишних пробелов

        strPC = Trim(cboPc.Text)        '//// добавлена очистка текста единиц измерения Сепаратора от лишних пробелов
        strPE = Trim(cboPe.Text)

        ' Pressures are recomputed after the REFPROP flag has been propagated, so Zpres runs in
        ' the new mode.
        msngPc = gobjRefrigerant.Zpres(mstrRef, msngTc)
        msngPe = gobjRefrigerant.Zpres(mstrRef, msngTe)

        txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPC, msngPc), "Off", strPC)
        txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPE, msngPe), "Off", strPE)


        mintCylL = CShort(cboCylL.Text)
        RcLoadCboSetting(cboLoadL, mstrRef, mstrSeriL, mintCylL)
        mintLoadL = CShort(cboLoadL.Text)

        mintCylH = CShort(cboCylH.Text)
        RcLoadCboSetting(cboLoadH, mstrRef, mstrSeriH, mintCylH)
        mintLoadH = CShort(cboLoadH.Text)
        '\=================================word reading==============================================

        If mnuProtect.Checked = False Then
            strWhatC = ""              '----- [Word]СvПХ
            strWordCycle = ""
            strRData = Chr(13) & Chr(10)

            Call gobjRar4.RcRefModelChk(gintInitFile, Trim(cboRef.Text), mstrSeriH, mintCylH, intErr)
            If intErr = 0 Then
                strWordCycle = modWordReading(gstrMainWordFile, 255)
            End If

            Call gobjRar4.RcRefModelChk(gintInitFile, Trim(cboRef.Text), mstrSeriL, mintCylL, intErr)
            If intErr = 0 Then
                strWhatC = modWordReading(gstrMainWordFile, 256) '   «

                If strWordCycle <> "" Then
                    strWordCycle = strWordCycle & strRData & strWhatC
                Else
                    strWordCycle = strWhatC
                End If
            End If

            ' The cursor is restored before the early exit, matching the reset at the end of the
            ' method.
            If strWordCycle <> "" Then System.Windows.Forms.Cursor.Current = Cursors.Default  ' Цикл word ЗАД

            If strWordCycle <> "" Then Exit Sub
        End If

        '\=================================word reading==============================================

        '-----300ºCв«¥Ѓe-----
        modChkPd(txtPc, txtTc, mnuProtect, strPC, Trim(cboTc.Text), msngPc, msngTc, msngDrPd, mstrRef, mstrSeriH, mintCylH, CShort(Mid(CStr(gintInitFile), 2, 1)))

        '-----(BH)◆«ПЖ°Х
        modChkPs(txtPe, txtTe, mnuProtect, strPE, Trim(cboTe.Text), msngPe, msngTe, msngDrPs, mstrRef, mstrSeriL, mintCylL, CShort(Mid(CStr(gintInitFile), 2, 1)))


        ' Recalculation follows only after both pressure checks, and only if gflgCalc is True.
        If gflgCalc = True Then cmdCalc_Change()

        Me.Refresh()

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    '-----------------------------------------------------------------------------
    '   ADD [REF]
    '-----------------------------------------------------------------------------
    Private Sub AddCboRef()


        Dim strRefList As String
        Dim strTest() As String
        Dim intRef As Integer

        frmResultFalse()
        ' Toggles mnuRef. Unchecking passes CShort(False), which is 0, to RefCboSetting and
        ' re-enables mnuRefprop.
        If mnuRef.Checked = True Then
            mnuRef.Checked = False
            RefCboSetting(cboRef, CShort(mnuRef.Checked))
            mnuRefprop.Enabled = True    'REFPR有効
        Else
            mnuRef.Checked = True

            cboRef.Items.Clear()

            ' Checking rebuilds cboRef from ZList, skipping empty tab-separated entries, and then
            ' disables mnuRefprop.
            strRefList = gobjRefrigerant.ZList
            strTest = strRefList.Split(vbTab)
            For intRef = 0 To strTest.Length - 1

                If strTest(intRef) = String.Empty Then
                Else
                    cboRef.Items.Add(strTest(intRef))
                End If

            Next intRef
            cboRef.SelectedIndex = 0


            mnuRefprop.Enabled = False    'REFPR無効

        End If


    End Sub

    Private Sub ChangeCboSeriH()

        ' Saves the high-stage series, cylinder count and RPM so they can be restored after the
        ' handler runs. CShort rounds the RPM, so 1450.6 is restored as 1451.
        Dim SeriHCheck As String = mstrSeriH
        Dim CylHCheck As Short = mintCylH
        Dim RpmHCheck As Short = CShort(msngRpmH)

        Dim intCnt As Integer

        For intCnt = 0 To cboSeriH.Items.Count - 1
            ' Matching uses Equals against the stored series string, so it needs exact text. When
            ' nothing matches, no item is selected and the handler is not called, but the fields
            ' are still restored.
            If (cboSeriH.Items.Item(intCnt).Equals(CStr(mstrSeriH))) Then
                mstrSeriH = Trim(cboSeriH.Text)
                cboSeriH.SelectedIndex = intCnt
                ' The stored series is put back before the handler call, because the previous line
                ' overwrote it with the combo text.
                mstrSeriH = SeriHCheck
                cboSeriH_SelectedIndexChanged_Event()
                Exit For
            End If
        Next intCnt

        ' Any changes the handler made to these three fields are undone here.
        mstrSeriH = SeriHCheck
        mintCylH = CylHCheck
        msngRpmH = RpmHCheck

    End Sub

    '-----------------------------------------------------------------------------
    '   Cho[SeriH]
    '-----------------------------------------------------------------------------
    Private Sub cboSeriH_SelectedIndexChanged_Event()

        Dim intErr As Short
        Dim strMsg As String = String.Empty

        Dim strSeri As String
        Dim intCyl As Short


        ' The series text is trimmed before use, so stray spaces in combo items do not reach
        ' mstrSeriH.
        strSeri = Trim(cboSeriH.Text)
        frmResultFalse()

        frmTxtInitialize()

        'E'Rw
        mstrSeriH = strSeri
        ' The cylinder combo is refilled for the new series first, and then the load combo is
        ' refilled from series and cylinder in that order.
        ResinCylCboSetting(cboCylH, mstrSeriH, mintCylH)

        '⊃æ²ß°Ð
        RcLoadCboSetting(cboLoadH, mstrRef, mstrSeriH, mintCylH)

        'レシプの計算モデルのチェック
        If mnuProtect.Checked = False Then
            ' ResinCylEntry returns text in strMsg, and Val reads its leading number. "6" gives 6,
            ' and non-numeric text gives 0.
            gobjRar4.ResinCylEntry(strSeri, 1, strMsg)
            intCyl = Val(strMsg)
            gobjRar4.RcRefModelChk(gintInitFile, mstrRef, strSeri, intCyl, intErr)
            If intErr = 0 Then
                'ME-RETURN
            End If
            ' A zero intErr leaves before the pressure and RPM checks and before recalculation.
            If intErr = 0 Then Exit Sub
        End If

        '-----(HS)◆«ПЖ°Х
        modChkPd(txtPc, txtTc, mnuProtect, Trim(cboPc.Text), Trim(cboTc.Text), msngPc, msngTc, msngDrPd, mstrRef, mstrSeriH, mintCylH, CShort(Mid(CStr(gintInitFile), 2, 1)))
        'RPM入力チェック
        modChkRpm(txtRpmH, mnuProtect, mstrRef, mstrSeriH, mintCylH, msngRpmH, CShort(Mid(CStr(gintInitFile), 2, 1)), 0)
        If gflgCalc = True Then cmdCalc_Change()

    End Sub


    Private Sub ChangeCboCylH()

        ' Saves cylinder, load and RPM; RPM goes through CShort, so fractions are rounded on
        ' restore.
        Dim CylHCheck As Short = mintCylH
        Dim LoadHCheck As Short = mintLoadH
        Dim RpmHCheck As Short = CShort(msngRpmH)
        Dim intCnt As Integer

        For intCnt = 0 To cboCylH.Items.Count - 1
            ' Stored cylinder 4 is compared as "4"; an item must have exactly that text to be
            ' selected.
            If (cboCylH.Items.Item(intCnt).Equals(mintCylH.ToString())) Then
                mintCylH = CShort(cboCylH.Text)
                cboCylH.SelectedIndex = intCnt
                ' The stored cylinder is restored before the handler call, because the previous
                ' line overwrote it.
                mintCylH = CylHCheck
                cboCylH_SelectedIndexChanged_Event()
                Exit For
            End If
        Next intCnt

        ' Restores the saved values after the handler has run, including any change the handler
        ' made to mintCylH or mintLoadH.
        mintCylH = CylHCheck
        mintLoadH = LoadHCheck
        msngRpmH = RpmHCheck


    End Sub

    '-----------------------------------------------------------------------------
    '   Cho[^ω…»đI• <SEPARAΤOR>
    '-----------------------------------------------------------------------------
    Private Sub cboCylH_SelectedIndexChanged_Event()

        Dim intErr As Short
        Dim intCyl As Short

        ' The new count is held locally; mintCylH is committed only after the model check allows
        ' it.
        intCyl = CShort(cboCylH.Text)
        frmResultFalse()
        ' OLE colour 0 is black, so any colour previously set on txtRpmH is cleared.
        txtRpmH.ForeColor = System.Drawing.ColorTranslator.FromOle(0)

        'レシプの計算モデルのチェック
        If mnuProtect.Checked = False Then
            ' A zero intErr exits before mintCylH is updated, so the form keeps the previous
            ' cylinder count while the combo shows the new one.
            gobjRar4.RcRefModelChk(gintInitFile, mstrRef, mstrSeriH, intCyl, intErr)
            If intErr = 0 Then
                'ME-RETURN
                Exit Sub
            End If
        End If
        mintCylH = intCyl

        ' The load combo is refilled for the new cylinder count, and mintLoadH is then taken from
        ' its text.
        RcLoadCboSetting(cboLoadH, mstrRef, mstrSeriH, mintCylH)
        mintLoadH = CShort(cboLoadH.Text)
        modChkRpm(txtRpmH, mnuProtect, mstrRef, mstrSeriH, mintCylH, msngRpmH, CShort(Mid(CStr(gintInitFile), 2, 1)), 0)
        If gflgCalc = True Then cmdCalc_Change()

    End Sub

    Private Sub ChangeCboLoadH()

        ' Only the load is saved here; cylinder and RPM are left as the handler sets them.
        Dim LoadHCheck As Short = mintLoadH
        Dim intCnt As Integer

        For intCnt = 0 To cboLoadH.Items.Count - 1
            ' A stored load of 50 is compared as "50", so an item written "50.0" would not be
            ' matched.
            If cboLoadH.Items.Item(intCnt).Equals(mintLoadH.ToString()) Then
                ' This reads the text before SelectedIndex changes, so the stored load is put
                ' back into mintLoadH before the handler runs.
                mintLoadH = CShort(CSng(cboLoadH.Text))
                cboLoadH.SelectedIndex = intCnt
                mintLoadH = LoadHCheck
                cboLoadH_SelectedIndexChanged_Event()
                Exit For
            End If
        Next intCnt

        ' Restores the saved load after the handler, which had overwritten it from the combo text.
        mintLoadH = LoadHCheck
    End Sub

    '-----------------------------------------------------------------------------
    '   Cho[TЁ…ρl °Ð
    '-----------------------------------------------------------------------------
    Private Sub cboLoadH_SelectedIndexChanged_Event()
        frmResultFalse()
        ' Val parses the leading number of the text, for example "75" gives 75, and empty text
        ' gives 0.
        mintLoadH = CShort(Val(cboLoadH.Text))

        If gflgCalc = True Then cmdCalc_Change()
    End Sub

    Private Sub ChangeCboSeriL()

        ' Saves the low-stage series, cylinder and rounded RPM so they can be written back after
        ' the handler runs.
        Dim CmbCylLCheck As String = mstrSeriL
        Dim CylLCheck As Short = mintCylL
        Dim RpmLCheck As Short = CShort(msngRpmL)

        Dim intCnt As Integer

        For intCnt = 0 To cboSeriL.Items.Count - 1
            If (cboSeriL.Items.Item(intCnt).Equals(CStr(mstrSeriL))) Then
                ' This is also read before SelectedIndex changes, so the stored series is put
                ' back into mstrSeriL before the handler runs.
                mstrSeriL = Trim(cboSeriL.Text)
                cboSeriL.SelectedIndex = intCnt
                mstrSeriL = CmbCylLCheck
                cboSeriL_SelectedIndexChanged_Event()
                Exit For
            End If
        Next intCnt

        ' Writes the saved values back whether or not a matching item was found.
        mstrSeriL = CmbCylLCheck
        mintCylL = CylLCheck
        msngRpmL = RpmLCheck


    End Sub

End Class
End Namespace
