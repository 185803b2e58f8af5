' Handles the temperature and pressure inputs of the two-stage form, copies its state to and from
' the shared Inouts array, and switches property estimation between REFPROP and the default
' source. The evaporating temperature box commits on Enter or on losing focus, recomputes through
' modChngTe and may rerun the calculation. frmReplaceArray and frmReplaceValue mirror each other
' index by index, so a slot added to one must be added to the other. The REFPROP menu handler
' pushes the flag and version to gobjRefrigerant and gobjRar1 to gobjRar5, rebuilds the
' refrigerant list, recomputes both saturation pressures, revalidates the inputs and may
' recalculate.
Option Strict Off
Option Explicit On

Imports System.Math
Imports CalroLio.Common
Namespace RecipW
Partial Friend Class frmReSepa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter (code 13) commits the value as though focus had left the box, and the key is then
    ''' marked Handled so the text box does not process it.
    ''' </summary>
    Private Sub txtTe_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTe.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            KeyAscii = 0
            Call txtTe_Leave(txtTe, New System.EventArgs())
        End If
        ' Any other key is written back as it came and passes through normally.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtTe_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTe.Leave
        Dim strTeUnit As String = Trim(cboTe.Text)
        ' The stored msngTe is formatted in the currently selected unit and compared with the box
        ' text. If they match, nothing was edited, so the recompute and recalculation are skipped
        ' when focus merely passes through.
        If Trim(gobjRar3.RoundFormat(IndiUnitCh_Temp(strTeUnit, msngTe), "Off", strTeUnit)) = Trim(txtTe.Text) Then
            Exit Sub
        End If

        ' Passes both text boxes, their units and the stored pressure, temperature and superheat
        ' fields to modChngTe, with the refrigerant, the low-stage series and cylinder count, and
        ' the second character of gintInitFile.
        Call modChngTe(txtPe, txtTe, mnuProtect, Trim(cboPe.Text), strTeUnit, msngPe, msngTc, msngTe, _
            msngDrPs, msngSh, mstrRef, mstrSeriL, mintCylL, Mid(gintInitFile, 2, 1))

        ' A gflgCalc of -1 makes the edit trigger a full calculation through cmdCalc_Click. Any
        ' other value runs no calculation here.
        If gflgCalc = -1 Then
            Call cmdCalc_Click(cmdCalc, New System.EventArgs())
        End If
    End Sub

    Private Sub frmScrewIndiSetting()
        ' Characters 21 to 24 of gstrEdition decide whether the screw menu is shown. Any other
        ' edition code leaves its visibility as it was.
        Select Case Mid(gstrEdition, 21, 4)
            Case "Lfac"
                mnuScrew.Visible = True
            Case "Ltai"
                mnuScrew.Visible = False
            Case Else
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Loads every form field from Inouts using a fixed index per field. Slots 0, 2 and 77 to 83
    ''' are not read. Flags go through CBool, and the other slots rely on implicit conversion under
    ''' Option Strict Off. The globals gblnFlgFatalErr, gintInitFile and gstrEdition are overwritten
    ''' as well.
    ''' </summary>
    Private Sub frmReplaceValue()
        mstrRef = Inouts(1)
        mstrSeriH = Inouts(3)
        mstrSeriL = Inouts(4)
        mintCylH = Inouts(5)
        mintCylL = Inouts(6)
        mintLoadH = Inouts(7)
        mintLoadL = Inouts(8)
        msngRpmH = Inouts(9)
        msngRpmL = Inouts(10)
        mstrModelH = Inouts(11)
        mstrModelL = Inouts(12)
        msngEvCoeff = Inouts(13)
        msngKwCoeff = Inouts(14)
        msngTc = Inouts(15)
        msngTe = Inouts(16)
        msngSh = Inouts(17)
        msngShIn = Inouts(18)
        msngShm = Inouts(19)
        msngScm = Inouts(20)
        msngSc = Inouts(21)
        msngTm = Inouts(22)
        msngToilH = Inouts(23)
        msngToilL = Inouts(24)
        msngPc = Inouts(25)
        msngPe = Inouts(26)
        msngDrPs = Inouts(27)
        msngDrPd = Inouts(28)
        msngCSL = Inouts(29)
        msngT2S = Inouts(30)
        msngT2 = Inouts(31)
        msngTs = Inouts(32)
        msngT2L = Inouts(33)
        msngPs = Inouts(34)
        msngPm = Inouts(35)
        msngPd = Inouts(36)
        msngVTHH = Inouts(37)
        msngVTHL = Inouts(38)
        msngRT = Inouts(39)
        msngKwH = Inouts(40)
        msngKwL = Inouts(41)
        msngEvH = Inouts(42)
        msngEvL = Inouts(43)
        mflgwithOCH = CBool(Inouts(44))
        mflgwithOCL = CBool(Inouts(45))
        mflgDXOC = CBool(Inouts(46))
        mflgDXOCH = CBool(Inouts(47))
        mflgDXOCL = CBool(Inouts(48))
        mflgWOCH = CBool(Inouts(49))
        mflgWOCL = CBool(Inouts(50))
        mflgBooster = CBool(Inouts(51))
        mflgNotCalc = CBool(Inouts(52))
        mflgIntCooler = CBool(Inouts(53))
        mflgGusCooler = CBool(Inouts(54))
        msngRTM = Inouts(55)
        msngRTIC = Inouts(56)
        msngRTGC = Inouts(57)
        msngOHRH = Inouts(58)
        msngOHRL = Inouts(59)
        msngGL = Inouts(60)
        msngGM = Inouts(61)
        msngGH = Inouts(62)
        msngGmIc = Inouts(63)
        msngGmGc = Inouts(64)
        msngGmDxOcH = Inouts(65)
        msngGmDxOcL = Inouts(66)
        msngGmSL = Inouts(67)
        msngQvs = Inouts(68)
        msngQvm = Inouts(69)
        msngQvd = Inouts(70)
        msngQvIc = Inouts(71)
        msngQvGc = Inouts(72)
        msngQvDxOcH = Inouts(73)
        msngQvDxOcL = Inouts(74)
        msngQvSL = Inouts(75)
        msngCOP = Inouts(76)
        mflgTotalErr = CBool(Inouts(84))
        mstrLimitMsg = Inouts(85)
        gblnFlgFatalErr = Inouts(86)
        gintInitFile = Inouts(87)
        gstrEdition = Inouts(88)

        msngJHRH = Inouts(89)
        msngJHRL = Inouts(90)
        msngOilconsumptionH = Inouts(91)
        msngOilconsumptionL = Inouts(92)
        msngOilaftersepaH = Inouts(93)
        msngOilaftersepaL = Inouts(94)
        msngRTh = Inouts(95)
        msngCOPh = Inouts(96)
        msngCOPt = Inouts(97)
    End Sub
    ''' <summary>
    ''' Clears the whole array first, so slots this method does not write (0, 2 and 77 to 83) hold
    ''' Nothing instead of stale values. Each index must match the one used in frmReplaceValue.
    ''' </summary>
    Private Sub frmReplaceArray()
        Array.Clear(Inouts, 0, Inouts.Length)
        Inouts(1) = mstrRef
        Inouts(3) = mstrSeriH
        Inouts(4) = mstrSeriL
        Inouts(5) = mintCylH
        Inouts(6) = mintCylL
        Inouts(7) = mintLoadH
        Inouts(8) = mintLoadL
        Inouts(9) = msngRpmH
        Inouts(10) = msngRpmL
        Inouts(11) = mstrModelH
        Inouts(12) = mstrModelL

        Inouts(13) = msngEvCoeff
        Inouts(14) = msngKwCoeff
        Inouts(15) = msngTc
        Inouts(16) = msngTe
        Inouts(17) = msngSh
        Inouts(18) = msngShIn
        Inouts(19) = msngShm
        Inouts(20) = msngScm
        Inouts(21) = msngSc
        Inouts(22) = msngTm
        Inouts(23) = msngToilH
        Inouts(24) = msngToilL
        Inouts(25) = msngPc
        Inouts(26) = msngPe
        Inouts(27) = msngDrPs
        Inouts(28) = msngDrPd
        Inouts(29) = msngCSL
        Inouts(30) = msngT2S
        Inouts(31) = msngT2
        Inouts(32) = msngTs
        Inouts(33) = msngT2L
        Inouts(34) = msngPs
        Inouts(35) = msngPm
        Inouts(36) = msngPd
        Inouts(37) = msngVTHH
        Inouts(38) = msngVTHL
        Inouts(39) = msngRT
        Inouts(40) = msngKwH
        Inouts(41) = msngKwL
        Inouts(42) = msngEvH
        Inouts(43) = msngEvL
        Inouts(44) = mflgwithOCH
        Inouts(45) = mflgwithOCL
        Inouts(46) = mflgDXOC
        Inouts(47) = mflgDXOCH
        Inouts(48) = mflgDXOCL
        Inouts(49) = mflgWOCH
        Inouts(50) = mflgWOCL
        Inouts(51) = mflgBooster
        Inouts(52) = mflgNotCalc
        Inouts(53) = mflgIntCooler
        Inouts(54) = mflgGusCooler
        Inouts(55) = msngRTM
        Inouts(56) = msngRTIC
        Inouts(57) = msngRTGC
        Inouts(58) = msngOHRH
        Inouts(59) = msngOHRL
        Inouts(60) = msngGL
        Inouts(61) = msngGM
        Inouts(62) = msngGH
        Inouts(63) = msngGmIc
        Inouts(64) = msngGmGc
        Inouts(65) = msngGmDxOcH
        Inouts(66) = msngGmDxOcL
        Inouts(67) = msngGmSL
        Inouts(68) = msngQvs
        Inouts(69) = msngQvm
        Inouts(70) = msngQvd
        Inouts(71) = msngQvIc
        Inouts(72) = msngQvGc
        Inouts(73) = msngQvDxOcH
        Inouts(74) = msngQvDxOcL
        Inouts(75) = msngQvSL
        Inouts(76) = msngCOP
        Inouts(84) = mflgTotalErr
        Inouts(85) = mstrLimitMsg
        Inouts(86) = gblnFlgFatalErr
        Inouts(87) = gintInitFile
        Inouts(88) = gstrEdition

        Inouts(89) = msngJHRH
        Inouts(90) = msngJHRL
        Inouts(91) = msngOilconsumptionH
        Inouts(92) = msngOilconsumptionL
        Inouts(93) = msngOilaftersepaH
        Inouts(94) = msngOilaftersepaL
        Inouts(95) = msngRTh
        Inouts(96) = msngCOPh
        Inouts(97) = msngCOPt
    End Sub

    ''' <summary>
    ''' Toggles REFPROP based on mnuRefprop.Checked. Both branches then continue into the shared
    ''' recompute of pressures, loads, checks and results.
    ''' </summary>
    Sub mnuRefprop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRefprop.Click
        Dim ErrorRefrigerant As Short
        Dim ErrorTypes As String = String.Empty
        Dim Errors As Short
        Dim ClickFlg As Boolean = True

        Dim CycleFluid As String
        Dim Cond As String
        Dim Evap As String
        Dim PcUnit As String
        Dim PeUnit As String
        Dim proparray() As String
        Dim proppara As String
        Dim i As Integer

        '-- REFPROPメニュー選択中に変更されるREFPROPのVer.において1回目のClickはメニュー表示を有効にするためにある
        If Not (mnuRefprop.Checked) Then

            frmRefprop.ShowDialog()

        End If

        '-- REFPROP選択 OR 解除時の条件分け
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' Checked is read again after the dialog closes, so any change the dialog makes to it
        ' decides which branch runs.
        If Not mnuRefprop.Checked Then

            '-- REFPROP選択時にREFPROP推算が無効ならREFPROP推算を有効にする
            '.FlgRefpropの有効条件 REFPROP選択時にREFPROP推算が無効である　有効である場合は既にREFPROPを選択中である
            With gobjRefrigerant
                ' The flag is set on gobjRefrigerant first and then copied to the five gobjRar
                ' objects, so every property calculator uses the same source.
                .FlgRefprop = True

                gobjRar1.FlgRefprop = .FlgRefprop
                gobjRar2.FlgRefprop = .FlgRefprop
                gobjRar3.FlgRefprop = .FlgRefprop
                gobjRar4.FlgRefprop = .FlgRefprop
                gobjRar5.FlgRefprop = .FlgRefprop

            End With

            '--- Refpropのverの設定
            With gobjRefrigerant
                ' The version in gintRefpVer becomes the active gintRefpropVer and is spread to
                ' the same six objects.
                gintRefpropVer = gintRefpVer
                .intRefpropVer = gintRefpropVer
                gobjRar1.intRefpropVer = .intRefpropVer
                gobjRar2.intRefpropVer = .intRefpropVer
                gobjRar3.intRefpropVer = .intRefpropVer
                gobjRar4.intRefpropVer = .intRefpropVer
                gobjRar5.intRefpropVer = .intRefpropVer

            End With

            gflgRefprop = True


            ' While REFPROP is on, the normal refrigerant menu is disabled and mnuRefpropB becomes
            ' available.
            mnuRef.Enabled = False
            mnuRefpropB.Enabled = True

            mnuRefprop.Checked = True

            '  サイクル冷媒　ドロップダウン更新
            cboRef.Items.Clear()


            With gobjRefrigerant
                ' ZList returns names separated by tabs. Empty pieces from doubled or trailing
                ' tabs are skipped, and the first remaining name is selected.
                proppara = gobjRefrigerant.ZList()
                proparray = proppara.Split(vbTab)
                For i = 0 To proparray.Length - 1
                    If proparray(i) = String.Empty Then

                    Else
                        cboRef.Items.Add(proparray(i))
                    End If

                Next

                cboRef.SelectedIndex = 0

            End With

            ' Removal is by position in the filtered list, so ZList must yield at least five
            ' non-empty names.
            cboRef.Items.RemoveAt(4)                  'REFPROPの互換性を考慮して　C3H6O　プロパノンを　冷媒リストから除外する



            '% REFPROP推奨色の定義
            cboRef.BackColor = Color.Cyan

            ' The notice text is read as entry 208 of the main word file, and it is shown only
            ' when gblnFlgRetrieve is set.
            If gblnFlgRetrieve Then
                MsgBox(modWordReading(gstrMainWordFile, 208), , "RECIPW")
            End If

        Else

            ' ClickFlg is always True, so this branch runs whenever the menu was already checked.
            If mnuRefprop.Checked = ClickFlg Then

                '-- REFPROP解除時にREFPROP推算が有効ならREFPROP推算を無効にする
                '.FlgRefpropの有効条件 REFPROP解除時にREFPROP推算が有効　無効である場合は既にREFPROPを解除している

                With gobjRefrigerant
                    ' Reverses the switch-on steps. The flag is cleared on gobjRefrigerant and
                    ' copied to the five gobjRar objects, and mnuRefpropB is unchecked as well as
                    ' disabled.
                    .FlgRefprop = False

                    gobjRar1.FlgRefprop = .FlgRefprop
                    gobjRar2.FlgRefprop = .FlgRefprop
                    gobjRar3.FlgRefprop = .FlgRefprop
                    gobjRar4.FlgRefprop = .FlgRefprop
                    gobjRar5.FlgRefprop = .FlgRefprop

                End With

                gflgRefprop = False

                mnuRef.Enabled = True
                mnuRefpropB.Enabled = False
                mnuRefpropB.Checked = False

                mnuRefprop.Checked = False

                '% 配色設定を初期状態に戻す

                If gblnFlgRetrieve Then
                    MsgBox(modWordReading(gstrMainWordFile, 209), , "RECIPW")                  'REFPROP解除時に表示
                End If
                ' Repopulates the refrigerant list for the non-REFPROP mode. CShort(True) is -1,
                ' so a checked mnuRef passes -1 and an unchecked one passes 0.
                RefCboSetting(cboRef, CShort(mnuRef.Checked))
                cboRef.BackColor = Color.White
            End If
        End If


        ' These are cleared so that mnuRefprop_Click_sR_RefModelChk can report a problem by
        ' filling Cond.
        Cond = String.Empty
        CycleFluid = String.Empty
        Evap = String.Empty

        ' Runs on both branches, so previous results and text fields are reset whenever the
        ' property source changes.
        Call frmResultFalse()             '20061017 障害対応


        Call frmTxtInitialize()

        ' The refrigerant is re-read from the rebuilt list. Both saturation pressures are
        ' recomputed from the stored Tc and Te with the now active source and then shown in each
        ' box's selected unit.
        mstrRef = Trim(cboRef.Text)

        PcUnit = Trim(cboPc.Text)
        PeUnit = Trim(cboPe.Text)

        msngPc = gobjRefrigerant.Zpres(mstrRef, msngTc)

        msngPe = gobjRefrigerant.Zpres(mstrRef, msngTe)

        txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(PcUnit, msngPc), "Off", PcUnit)

        txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(PeUnit, msngPe), "Off", PeUnit)
        ' Combo texts are assigned to numeric fields by implicit conversion. Each load list is
        ' rebuilt for the current refrigerant, series and cylinder count before the chosen load is
        ' read back.
        mintCylL = cboCylL.Text
        Call RcLoadCboSetting(cboLoadL, mstrRef, mstrSeriL, mintCylL)
        mintLoadL = cboLoadL.Text


        mintCylH = cboCylH.Text
        Call RcLoadCboSetting(cboLoadH, mstrRef, mstrSeriH, mintCylH)
        mintLoadH = cboLoadH.Text
        '*--------------------------------------------------------------
        If Not mnuProtect.Checked Then


            ' When protection is off, the refrigerant and model combination is checked. A
            ' non-empty Cond ends the handler before the pressure checks, the recalculation and
            ' the gintRefpropFlg update below.
            Call mnuRefprop_Click_sR_RefModelChk(ErrorRefrigerant, ErrorTypes, Errors, PcUnit, PeUnit, CycleFluid, Cond, Evap)


            If Not (Cond = "") Then Exit Sub

        End If
        '*--------------------------------------------------------------

        Call modChkPd(txtPc, txtTc, mnuProtect, PcUnit, Trim(cboTc.Text), msngPc, msngTc, msngDrPd, _
            mstrRef, mstrSeriH, mintCylH, Mid(gintInitFile, 2, 1))
        ' The high side was checked by modChkPd against condensing values and the H series. The
        ' low side is now checked against evaporating values and the L series.
        Call modChkPs(txtPe, txtTe, mnuProtect, PeUnit, Trim(cboTe.Text), msngPe, msngTe, msngDrPs, _
            mstrRef, mstrSeriL, mintCylL, Mid(gintInitFile, 2, 1))


        ' Recalculates only under the same gflgCalc = -1 rule used by the temperature box.
        If gflgCalc = -1 Then
            Call cmdCalc_Click(cmdCalc, New System.EventArgs())
        End If
        Me.Refresh()

        ' Records the final state for other code: 2 when REFPROP is on and 0 when it is off.
        If mnuRefprop.Checked = True Then
            gintRefpropFlg = 2
        ElseIf mnuRefprop.Checked = False Then
            gintRefpropFlg = 0
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
End Class
End Namespace
