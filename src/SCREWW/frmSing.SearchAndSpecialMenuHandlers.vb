' Menu handlers for the single-stage form. Each one changes shared global settings, such as flags,
' the unit system, side load, oil supply or edition text, and then calls frmSingMainComputing so
' the display is recomputed from those globals. The handlers pass nothing to that routine, so
' every global must be written before it is called. The search handler sets series, diameter,
' length and model name for each candidate in a fixed list and recomputes after each one. It stops
' at the first candidate whose converted gdblRt is greater than the typed value, then selects the
' matching node in tvwModel.
Imports CalroLio.Common

Namespace SCREWW
Partial Friend Class frmSing
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks for a required value and finds the first model in a fixed list whose computed gdblRt,
    ''' converted by IndiUnitCh_Heat, is strictly greater than it. If a model is found, the globals
    ''' keep that model and the tree selects its node. If none is found, the saved model is
    ''' restored. Both paths end with one more recompute after gblnFlgAllModels is cleared.
    ''' </summary>
    Public Sub mnuSearch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSearch.Click

        Dim dblNeed As Double
        Dim intRefType As Short
        Dim strNeed As String
        Dim strWordTL As String
        Dim strWordTitle As String
        Dim strWordMsg1 As String

        Dim strSamGSeri As String  '---08.02.11
        Dim strSamGDiam As String
        Dim strSamGleng As String
        Dim strSamGMdName As String
        Dim strSamGPort As String

        Dim strComp As String
        Dim strUnit As String
        Dim work As String
        Dim intW As Short

        Dim strDefault As String
        Dim strTitle As String

        '---V1.08
        If gstrSpeedRegH <> "1.0" Then
            ' Runs only when gstrSpeedRegH is exactly "1.0". Otherwise it shows note 14 and
            ' returns before any global is touched.
            intW = 14
            MsgNote(intW)
            Exit Sub
        End If
        '---V1.08
        '---Input TL
        intW = 121
        strWordTL = WordCaption(intW)
        intW = 178
        strWordTitle = WordCaption(intW)

        strDefault = ""
        strTitle = cboRT.Text
        ' The prompt shows the current cboRT text in brackets, which is the same text later passed
        ' as strUnit. Cancel or an empty entry both return "".
        strNeed = InputBox(strWordTL & "     " & "[" & strTitle & "]", strWordTitle, strDefault)  '---V3.04

        '---Error Trap
        On Error GoTo exit_Renamed
        ' An empty entry becomes 0. Other text is converted implicitly to Double: "12.5" gives
        ' 12.5, while "abc" raises an error that jumps to exit_Renamed, which only resets the
        ' cursor. No global has been changed by then.
        Select Case strNeed
            Case ""
                dblNeed = 0
            Case Else
                dblNeed = strNeed
        End Select
        ' Error trapping ends here, so later failures are not silently routed to exit_Renamed.
        On Error GoTo 0

        ' Zero, negative, empty or cancelled input leaves with nothing changed.
        If dblNeed <= 0.0 Then Exit Sub
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor  '---V3.02

        ' Stays True for the whole search and is cleared at exit_Gseri before the final recompute.
        gblnFlgAllModels = True

        '---Test Model
        strSamGSeri = gstrSeri
        strSamGDiam = gstrDiam
        strSamGleng = gstrLeng
        strSamGMdName = gstrModel_name
        strSamGPort = gstrPort

        Select Case gstrPort
            Case "L  "
                strComp = "L"
            Case "M  "
                strComp = "M"
            Case "H  "
                strComp = "H"
            Case "LB "
                strComp = "L Booster"
            Case "MB "
                strComp = "M Booster"
            Case Else
                strComp = ""
        End Select

        ' Passed with gdblRt to IndiUnitCh_Heat at every comparison below.
        strUnit = cboRT.Text

        '---Recip VS Screw
        Do While True '--- V3.02
            ' A space as the second port character (for example "L  ", "M  " or "H  ") enables the
            ' 125 S/L, 140 JHS and J-series candidates. Ports such as "LB " or "MB " skip them
            ' all.
            If Mid(gstrPort, 2, 1) = " " Then
                '120  (110) SS
                gstrSeri = "UD/G"
                strComp = "M"
                gstrDiam = "125"
                gstrLeng = "S     "
                gstrModel_name = "125S**-" & strComp
                frmSingMainComputing()
                If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do

                gstrDiam = "125"
                gstrLeng = "L     "
                gstrModel_name = "125L**-" & strComp
                frmSingMainComputing()
                If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do
            End If

            '---JHS (240)
            If Mid(gstrPort, 2, 1) = " " Then   '-03.06.2005  IN CASE OF WON (NON LSC).
                gstrSeri = "JHS"
                gstrDiam = "140"
                gstrLeng = "S     "
                gstrModel_name = "140S**-" & strComp
                frmSingMainComputing()
                If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do
            End If

            '------
            gstrSeri = "SCV"
            ' The J-series blocks set the suffix to "V", so every SCV block sets "M" again before
            ' it builds its model name.
            strComp = "M"   '---CH V3.02

            gstrDiam = "160"
            gstrLeng = "S     "
            gstrModel_name = "160VS*-" & strComp
            frmSingMainComputing()
            If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do

            gstrDiam = "160"
            gstrLeng = "M     "
            gstrModel_name = "160VM*-" & strComp
            frmSingMainComputing()
            If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do

            gstrDiam = "160"
            gstrLeng = "L     "
            gstrModel_name = "160VL*-" & strComp
            frmSingMainComputing()
            If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do

            If Mid(gstrPort, 2, 1) = " " Then   '-03.06.2005 IN CASE OF WON (NON LSC).
                ' J-series names use the "V" suffix and no asterisk, for example "170JS-V".
                gstrSeri = "J"
                strComp = "V"   '---CH V3.02
                gstrDiam = "170"
                gstrLeng = "S     "
                gstrModel_name = "170JS-" & strComp
                frmSingMainComputing()
                If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do

                gstrDiam = "170"
                gstrLeng = "M     "
                gstrModel_name = "170JM-" & strComp
                frmSingMainComputing()
                If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do

                gstrDiam = "170"
                gstrLeng = "L     "
                gstrModel_name = "170JL-" & strComp
                frmSingMainComputing()
                If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do
            End If

            '-----
            gstrSeri = "SCV"
            strComp = "M"   '---CH V3.02
            gstrDiam = "200"
            gstrLeng = "S     "
            gstrModel_name = "200VS*-" & strComp
            frmSingMainComputing()
            If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do

            gstrDiam = "200"
            gstrLeng = "M     "
            gstrModel_name = "200VM*-" & strComp
            frmSingMainComputing()
            If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do

            gstrDiam = "200"
            gstrLeng = "L     "
            gstrModel_name = "200VL*-" & strComp
            frmSingMainComputing()
            If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do

            If Mid(gstrPort, 2, 1) = " " Then   '-03.06.2005  IN CASE OF WON (NON LSC).
                gstrSeri = "J"
                strComp = "V"   '---CH V3.02
                gstrDiam = "220"
                gstrLeng = "S     "
                gstrModel_name = "220JS-" & strComp
                frmSingMainComputing()
                If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do

                gstrDiam = "220"
                gstrLeng = "M     "
                gstrModel_name = "220JM-" & strComp
                frmSingMainComputing()
                If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do

                gstrDiam = "220"
                gstrLeng = "L     "
                gstrModel_name = "220JL-" & strComp
                frmSingMainComputing()
                If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do
            End If

            '-----
            gstrSeri = "SCV"
            strComp = "M"   '---CH V3.02
            gstrDiam = "250"
            gstrLeng = "S     "
            gstrModel_name = "250VS*-" & strComp
            frmSingMainComputing()
            If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do

            gstrDiam = "250"
            gstrLeng = "M     "
            gstrModel_name = "250VM*-" & strComp
            frmSingMainComputing()
            If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do

            gstrDiam = "250"
            gstrLeng = "L     "
            gstrModel_name = "250VL*-" & strComp
            frmSingMainComputing()
            If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do

            ' The 250 size has a fourth, LL step that the 160 and 200 sizes lack.
            gstrDiam = "250"
            gstrLeng = "LL    "
            gstrModel_name = "250VLLD-" & strComp
            frmSingMainComputing()
            If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do

            If Mid(gstrPort, 2, 1) = " " Then   '-03.06.2005  IN CASE OF WON (NON LSC).
                gstrSeri = "J"
                strComp = "V"   '---CH V3.02
                gstrDiam = "280"
                gstrLeng = "S     "
                gstrModel_name = "280JS-" & strComp
                frmSingMainComputing()
                If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do

                gstrDiam = "280"
                gstrLeng = "M     "
                gstrModel_name = "280JM-" & strComp
                frmSingMainComputing()
                If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do

                gstrDiam = "280"
                gstrLeng = "L     "
                gstrModel_name = "280JL-" & strComp
                frmSingMainComputing()
                If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do
            End If

            gstrSeri = "SCV"
            strComp = "M"   '---CH V3.02
            gstrDiam = "320"
            gstrLeng = "S     "
            gstrModel_name = "320VSD-" & strComp
            frmSingMainComputing()
            If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do

            gstrDiam = "320"
            gstrLeng = "M     "
            gstrModel_name = "320VMD-" & strComp
            frmSingMainComputing()
            If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do

            gstrDiam = "320"
            gstrLeng = "L     "
            gstrModel_name = "320VLD-" & strComp
            frmSingMainComputing()
            If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do

            ' The 320 LL step switches series to UD/G. It runs for every port type.
            gstrSeri = "UD/G"
            strComp = "M"   '---CH V3.02
            gstrDiam = "320"
            gstrLeng = "LL    "
            gstrModel_name = "320LLUD-" & strComp
            frmSingMainComputing()
            If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do

            '---Ammonia Twin Screw 400S/L/LL
            If gstrRef = "AMMONIA" And gintFlgPN46 > 0 Then
            Else
                gstrSeri = "SCV"
                strComp = "M"   '---CH V3.02
                gstrDiam = "400"
                gstrLeng = "S     "
                gstrModel_name = "400VSD-" & strComp
                frmSingMainComputing()
                If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do

                gstrDiam = "400"
                gstrLeng = "M     "
                gstrModel_name = "400VMD-" & strComp
                frmSingMainComputing()
                If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do

                ' The 400 L and LL UD/G candidates are tried only for booster ports, where the
                ' second character is "B".
                If Mid(gstrPort, 2, 1) = "B" Then   '-03.06.2005
                    gstrSeri = "UD/G"
                    strComp = "M"   '---CH V3.02
                    gstrDiam = "400"
                    gstrLeng = "L     "
                    gstrModel_name = "400LUD-" & strComp
                    frmSingMainComputing()
                    If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do

                    gstrDiam = "400"
                    gstrLeng = "LL    "
                    gstrModel_name = "400LLUD-" & strComp
                    frmSingMainComputing()
                    If IndiUnitCh_Heat(strUnit, gdblRt) > dblNeed Then Exit Do
                End If
            End If

            '---Existing Model Capacity < InputTL
            If IndiUnitCh_Heat(strUnit, gdblRt) <= dblNeed Then
                intW = 1
                MsgNote(intW)
                gstrSeri = strSamGSeri
                gstrDiam = strSamGDiam
                gstrLeng = strSamGleng
                gstrModel_name = strSamGMdName
                gstrPort = strSamGPort
                GoTo exit_Gseri
            End If
            Exit Do
        Loop

        '---Exist Model Capacity >= Input TL
        intRefType = 0
        Select Case Strings.Left(gstrRef, 1)
            Case "R"
                intRefType = 1
            Case "A"    '---R717
                If gstrRef = "AMMONIA" Then intRefType = 1
            Case "P"    '---R290/R1270
                If gstrRef = "PROPANE" Then intRefType = 1
                If gstrRef = "PROPYLENE" Then intRefType = 3
            Case "C"    '--- R744
                If gstrRef = "CO2" Then intRefType = 1
            Case "D"
                If gstrRef = "DME" Then intRefType = 1
        End Select
        ' Mid$ from position intRefType+1. With 0 the whole string is kept; with 1 the first
        ' character is dropped.
        work = Mid$(gstrModelIndi, intRefType + 1)
        ' Keeps text up to and including the first "-", so "160VS*-M" becomes "160VS*-". With no
        ' "-" InStr gives 0 and the result is "".
        work = Mid$(work, 1, InStr(work, "-", CompareMethod.Binary))

        ' Adds the port letter. Port "LB " turns "160VS*-" into "160VS*-L Booster", while "M  "
        ' gives "160VS*-M".
        Select Case Mid(gstrPort, 2, 1)
            Case "B"
                work = work & Strings.Left(gstrPort, 1) & " Booster"
            Case Else
                work = work & Strings.Left(gstrPort, 1)
        End Select
        ' GetSelectNode looks up the key in tvwModel's nodes. Focus then moves to the tree.
        tvwModel.SelectedNode = GetSelectNode(tvwModel.Nodes, work) '---08.02.11
        tvwModel.Focus()                                            '---08.02.11


' Reached by falling through after a match or by the jump from the not-found branch. The last
' recompute runs with gblnFlgAllModels False on the globals as they now stand.
exit_Gseri:
        gblnFlgAllModels = False
        frmSingMainComputing()

' Also the target of the input-conversion error, so the cursor is reset on every exit except the
' early returns above.
exit_Renamed:
        '------------------------------------------------------------
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Flips the menu check and keeps gstrFlgEis in step with it: "Y" when checked, "N" when not.
    ''' The form is repainted before the recompute.
    ''' </summary>
    Public Sub mnuSEis_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSEis.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor  '---V3.02

        Select Case mnuSEis.Checked
            Case False
                mnuSEis.Checked = True
                gstrFlgEis = "Y"
            Case True
                mnuSEis.Checked = False
                gstrFlgEis = "N"
        End Select
        Me.Refresh()
        frmSingMainComputing()

        '------------------------------------------------------------
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    '--- mnuSh_Click
    Public Sub mnuSh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSh.Click

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor  '---V3.02
        ' Modal dialog with no result check. The recompute below always runs and uses whatever
        ' shared state the dialog left.
        frmSuperHeat.ShowDialog()

        Me.Refresh()
        frmSingMainComputing()

        '------------------------------------------------------------
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Edits gdblTm and gdblSL through a side-load dialog. Units are labelled from gstrUnitSystem;
    ''' any value other than SI, GI or FI leaves the labels unset.
    ''' </summary>
    Public Sub mnuSL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSL.Click
        Dim frm As Common.frmSideLoad

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor  '---V3.02

        frm = New Common.frmSideLoad

        frm.Tm = gdblTm
        frm.SL = gdblSL
        Select Case gstrUnitSystem
            Case "SI"
                frm.UnitTm = "degC"
                frm.UnitSL = "kW"
            Case "GI"
                frm.UnitTm = "degC"
                frm.UnitSL = "Mcal/h"
            Case "FI"
                frm.UnitTm = "F"
                frm.UnitSL = "kBTU/H"
        End Select

        frm.ShowDialog()
        ' Values are copied back only on OK, so Cancel keeps the previous temperature and load.
        If frm.DialogResult = System.Windows.Forms.DialogResult.OK Then
            gdblTm = frm.Tm
            gdblSL = frm.SL
        End If
        ' The dialog is disposed only after its values have been read.
        frm.Dispose()

        ' The check follows gdblSL, not the dialog result. Going from unchecked to a load above 0
        ' with gstrFlgLsc "N" resets gdblShm to 0, for example a load raised from 0 to 5. Changing
        ' an already-checked load from 5 to 8 keeps gdblShm.
        If gdblSL > 0.0# Then
            If mnuSL.Checked = False Then
                If gstrFlgLsc = "N" Then gdblShm = 0
            End If
            mnuSL.Checked = True
        Else
            mnuSL.Checked = False
        End If

        '---CH V2.00
        Select Case gintCycle
            Case 1, 2
                PictureCycleCompound()
            Case 3
                PictureCycleSingle()
        End Select

        Me.Refresh()
        frmSingMainComputing()

        '------------------------------------------------------------
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
    ''' <summary>
    ''' Items 0 to 2 behave as an exclusive choice stored in gintFlgKtrq. Item 3 opens frmKtrq and
    ''' changes neither the flag nor the checks.
    ''' </summary>
    Public Sub mnuSpecial_ktrq_Pra_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuSpecial_ktrq_Pra_0.Click, _mnuSpecial_ktrq_Pra_1.Click, _mnuSpecial_ktrq_Pra_2.Click, _mnuSpecial_ktrq_Pra_3.Click
        Dim intIndex As Short = 0
        Dim menuItem As System.Windows.Forms.ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        If eventSender Is _mnuSpecial_ktrq_Pra_0 Then
            intIndex = 0
            menuItem = _mnuSpecial_ktrq_Pra_0
        ElseIf eventSender Is _mnuSpecial_ktrq_Pra_1 Then
            intIndex = 1
            menuItem = _mnuSpecial_ktrq_Pra_1
        ElseIf eventSender Is _mnuSpecial_ktrq_Pra_2 Then
            intIndex = 2
            menuItem = _mnuSpecial_ktrq_Pra_2
        ElseIf eventSender Is _mnuSpecial_ktrq_Pra_3 Then
            intIndex = 3
            menuItem = _mnuSpecial_ktrq_Pra_3
        End If

        ' After the dialog closes, the recompute below still runs with the current gintFlgKtrq.
        If intIndex = 3 Then
            Call frmKtrq.ShowDialog()
            Me.Refresh()
        Else
            ' All four checks are cleared, item 3 included, before the clicked one is set. This
            ' leaves exactly one of items 0 to 2 checked, and gintFlgKtrq equals its index.
            _mnuSpecial_ktrq_Pra_0.Checked = False  '---Add
            _mnuSpecial_ktrq_Pra_1.Checked = False  '---Add
            _mnuSpecial_ktrq_Pra_2.Checked = False  '---Add
            _mnuSpecial_ktrq_Pra_3.Checked = False  '2014 Apr  '---Add
            menuItem.Checked = True
            gintFlgKtrq = intIndex
        End If

        '--- set mouse status.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        '--- show result.
        frmSingMainComputing()

        '--- set mouse status.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
    Public Sub mnuSpecial_OldR134a_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSpecial_OldR134a.Click
        '--- set mouse status.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' Toggles the check and keeps gblnFlgOldR134a equal to it, then recomputes.
        With mnuSpecial_OldR134a
            If .Checked Then
                .Checked = False
                gblnFlgOldR134a = False
            Else
                .Checked = True
                gblnFlgOldR134a = True
            End If
        End With

        '--- show result.
        frmSingMainComputing()

        '--- set mouse status.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Item 0 toggles gintFlgPN46 between 1 (checked) and 2 (unchecked). Item 1 toggles
    ''' gblnFlgPN46or. Items 2 and 5 change neither flag. Afterwards gintFlgPN46 is forced to 0
    ''' unless the series, diameter and edition allow it.
    ''' </summary>
    Public Sub mnuSpecialB_Oilsup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuSpecialB_Oilsup_0.Click, _mnuSpecialB_Oilsup_1.Click, _mnuSpecialB_Oilsup_2.Click, _mnuSpecialB_Oilsup_5.Click
        Dim intIndex As Short = 0
        Dim blnState0 As Boolean
        Dim blnState1 As Boolean
        If eventSender Is _mnuSpecialB_Oilsup_0 Then
            intIndex = 0
        ElseIf eventSender Is _mnuSpecialB_Oilsup_1 Then
            intIndex = 1
        ElseIf eventSender Is _mnuSpecialB_Oilsup_2 Then
            intIndex = 2
        ElseIf eventSender Is _mnuSpecialB_Oilsup_5 Then
            intIndex = 5
        End If

        If intIndex = 0 Then
            blnState0 = _mnuSpecialB_Oilsup_0.Checked
            Select Case blnState0
                Case True
                    _mnuSpecialB_Oilsup_0.Checked = False
                    gintFlgPN46 = 2
                Case False
                    _mnuSpecialB_Oilsup_0.Checked = True
                    gintFlgPN46 = 1
            End Select
        End If

        If intIndex = 1 Then
            blnState1 = _mnuSpecialB_Oilsup_1.Checked
            Select Case blnState1
                Case True
                    _mnuSpecialB_Oilsup_1.Checked = False
                    gblnFlgPN46or = False
                Case False
                    _mnuSpecialB_Oilsup_1.Checked = True
                    gblnFlgPN46or = True
            End Select
        End If


        ' The flag can stay nonzero only for SCV or UD/G series, a diameter other than "400", and
        ' edition characters 11 to 14 equal to "Pjpn" or "Plab". These overrides do not change the
        ' menu check.
        If gstrSeri <> "SCV" And gstrSeri <> "UD/G" Then gintFlgPN46 = 0

        If gstrDiam = "400" Then gintFlgPN46 = 0

        If Mid(gstrEdition, 11, 4) <> "Pjpn" And Mid(gstrEdition, 11, 4) <> "Plab" Then gintFlgPN46 = 0

        ' The recompute here runs only for AMMONIA under the same series, diameter and edition
        ' conditions. In every other case this handler changes the flags without recomputing.
        If gstrRef = "AMMONIA" Then
            If Mid(gstrEdition, 11, 4) = "Pjpn" Or Mid(gstrEdition, 11, 4) = "Plab" Then
                If gstrSeri = "SCV" Or gstrSeri = "UD/G" Then
                    If gstrDiam <> "400" Then
                        '--- set mouse status.
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                        Me.Refresh()
                        ' For item 0, gdblSHoil and gdblDoil are set to -1 and then passed with
                        ' the new gintFlgPN46 to InitializePropOil before recomputing.
                        If intIndex = 0 Then
                            gdblSHoil = -1
                            gdblDoil = -1
                            InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, gdblSHoil, gdblDoil)
                        End If

                        '--- show result.
                        frmSingMainComputing()

                        '--- set mouse status.
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    End If
                End If
            End If
        End If
        ' Item 2 hands off to mnuKeisuu_Click as if that menu had been clicked. This runs after
        ' the flag checks above.
        If intIndex = 2 Then
            mnuKeisuu_Click(mnuKeisuu, New System.EventArgs())
        End If
    End Sub
    ''' <summary>
    ''' Switches to the compound form. It closes every open result window, hides and closes this
    ''' form, sets gintCycle to 2 and calls OpenFrmComp. The wait cursor is not reset here.
    ''' </summary>
    Public Sub mnuSSepa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSSepa.Click

        Dim intCount As Integer   '---29.07.2011

        '---V3.04
        gintRefpropFlg = 0   '---05.05.2008

        ' The count is zeroed before the ReDim, so the array comes back with a single empty slot
        ' at index 0.
        MFrmDResultCount = 0
        If frmDResultInstance IsNot Nothing Then
            For intCount = 0 To frmDResultInstance.Length - 1
                If frmDResultInstance(intCount) IsNot Nothing Then
                    frmDResultInstance(intCount).Close()
                End If
            Next intCount
        End If
        ReDim frmDResultInstance(MFrmDResultCount)

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        '-----
        Me.Hide()
        Me.Close()
        gintCycle = 2

        '---V3.04
        Call OpenFrmComp()
    End Sub
    ''' <summary>
    ''' Exclusive unit-system choice. The clicked index goes to UnitChange. Then the rpm label
    ''' caption is taken from word 157 for SI or GI and word 217 for FI, and the result is
    ''' recomputed.
    ''' </summary>
    Public Sub mnuUnit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuUnit_0.Click, _mnuUnit_1.Click, _mnuUnit_2.Click
        Dim intIndex As Short = 0
        Dim menuItem As System.Windows.Forms.ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Dim work As String
        Dim intW As Short
        If eventSender Is _mnuUnit_0 Then
            intIndex = 0
            menuItem = _mnuUnit_0
        ElseIf eventSender Is _mnuUnit_1 Then
            intIndex = 1
            menuItem = _mnuUnit_1
        ElseIf eventSender Is _mnuUnit_2 Then
            intIndex = 2
            menuItem = _mnuUnit_2
        End If
        ' All three checks are cleared and then the clicked item is checked, so exactly one stays
        ' checked.
        _mnuUnit_0.Checked = False
        _mnuUnit_1.Checked = False
        _mnuUnit_2.Checked = False
        menuItem.Checked = True

        Call UnitChange(intIndex)
        work = gstrUnitSystem
        Select Case work
            Case "SI"
                intW = 157
                lblURpm.Text = WordCaption(intW)
            Case "GI"
                intW = 157
                lblURpm.Text = WordCaption(intW)
            Case "FI"
                intW = 217
                lblURpm.Text = WordCaption(intW)
        End Select

        '--- set mouse status.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        frmSingMainComputing()

        '--- set mouse status.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Checking writes "Wusa" over characters 6 to 9 of gstrEdition in place, without changing its
    ''' length, and sets gblnEdition. Unchecking passes the menu item to NullWord and clears
    ''' gblnEdition.
    ''' </summary>
    Public Sub mnuUSIndi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuUSIndi.Click

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor  '---V3.02
        Select Case mnuUSIndi.Checked
            Case False
                mnuUSIndi.Checked = True
                Mid(gstrEdition, 6, 4) = "Wusa"
                gblnEdition = True
            Case True
                NullWord(mnuUSIndi)
                gblnEdition = False
        End Select
        ' Captions are refreshed from the new edition state before the recompute.
        Call frmSingControlCaption()

        Me.Refresh()
        frmSingMainComputing()

        '------------------------------------------------------------
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
End Class
End Namespace
