' Switches the separate-stage form between the REFPROP refrigerant list and the normal list, then
' recomputes the dependent values and reruns the checks. It also sets the oil-consumption menu
' visibility, reinitialises the form when shown, and loads form and global state from a string
' array. mnuRefpropB_Click drives the flow: it refills cboRef, clears results, derives
' msngPc/msngPe from msngTc/msngTe, and refreshes the load combos. It then calls the model-check
' routine, modChkPd/modChkPs and possibly cmdCalc_Click. All steps share module and global fields
' (mstrRef, mstrSeriH/L, mintCylH/L, gintInitFile, gintRefpropFlg), which ProjectToRecipw can
' overwrite wholesale.
Imports CalroLio.Common.basGlobal
Imports CalroLio.Common.basUnit
Imports CalroLio.Common.basConstants
Imports CalroLio.RecipW.basRECIPW
Imports CalroLio.RecipW.modCompressor
Imports ATLRar1071
Imports ATLRefcat913
Imports System.IO.File
Imports Newtone.ProtectKit.Win.Password


Namespace RecipW
Partial Friend Class frmReSepa
    Inherits System.Windows.Forms.Form

#Region "REFPROP"


    ''-------------------------------------------------------------------------------
    ''   REFPROP選択処理
    ''-------------------------------------------------------------------------------
    Public Sub mnuRefprop_Click_sR_RefModelChk(ByRef intEntry As Short, ByRef strEntry As String, ByRef flgErr As Short, ByRef strPcUnit As String, ByRef strPeUnit As String, ByRef strTmp As String, ByRef strMsg As String, ByRef strCRLF As String)

        ' All three out values are reset first so a message from an earlier call never carries
        ' into this one; strCRLF is returned as the separator used to join the two stage messages.
        strTmp = ""
        strMsg = ""
        strCRLF = vbCrLf

        '// 選択された冷媒物性値セットが、REFPROP対象外
        gobjRar4.RcRefModelChk(gintInitFile, Trim(cboRef.Text), mstrSeriH, mintCylH, flgErr)

        ' flgErr = 0 from the high-stage check (mstrSeriH, mintCylH) puts message 255 in strMsg;
        ' the next call overwrites flgErr with the low-stage result, so each test reads only the
        ' flag from the call just before it.
        If flgErr = 0 Then strMsg = modWordReading(gstrMainWordFile, 255)         '// REFPROP計算対象外
        gobjRar4.RcRefModelChk(gintInitFile, Trim(cboRef.Text), mstrSeriL, mintCylL, flgErr)

        ' Low-stage result: message 256 is appended after a line break when the high stage also
        ' failed, giving two lines, or stands alone otherwise.
        If flgErr = 0 Then
            strTmp = modWordReading(gstrMainWordFile, 256)               '// REFPROP計算対象外
            If strMsg <> "" Then
                strMsg = strMsg & strCRLF & strTmp
            Else
                strMsg = strTmp
            End If
        End If

        '//-----------------------------------------------
        '//　エラーメッセージ
        '//-----------------------------------------------
        If strMsg <> "" Then
            ' The box appears only when gblnFlgRetrieve is set, but strMsg is returned either way
            ' so the caller can still stop; the cursor is reset here because the caller then exits
            ' before reaching its own reset.
            If gblnFlgRetrieve Then MsgBox(strMsg, MsgBoxStyle.OkOnly, "RECIPW")
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Each click flips mnuRefpropB.Checked, swaps the contents of cboRef, and then recomputes
    ''' every value that depends on the selected refrigerant.
    ''' </summary>
    Public Sub mnuRefpropB_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRefpropB.Click

        Dim intEntry As Short, flgErr As Short
        Dim strEntry As String = String.Empty
        Dim strPcUnit As String, strPeUnit As String

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        '//-------------------------------------
        '//　REFPROP Not Connected
        '//-------------------------------------
        If mnuRefpropB.Checked = False Then

            mnuRefpropB.Checked = True

            '//-------------------------------------
            '// REFPROP対象冷媒一覧を取得
            '//-------------------------------------
            cboRef.Items.Clear()
            ' The list arrives as one tab-separated string; empty pieces, as from a trailing or
            ' doubled tab, are skipped so the combo holds only names.
            Dim strList As String = gobjRefrigerant.ZList_Refprop()
            Dim arrList As String() = strList.Split(vbTab)
            For i As Integer = 0 To arrList.Length - 1
                If arrList(i) = String.Empty Then
                Else
                    cboRef.Items.Add(arrList(i))
                End If
            Next i
            ' The first item is selected only when the list is non-empty, leaving cboRef.Text
            ' blank otherwise.
            If cboRef.Items.Count > 0 Then cboRef.SelectedIndex = 0

            If gblnFlgRetrieve Then
                MsgBox(modWordReading(gstrMainWordFile, 210), MsgBoxStyle.OkOnly, "RECIPW")  '// REFPROPに接続しました．
            End If

            '//-------------------------------------
            '//　REFPROP Connected
            '//-------------------------------------
        ElseIf mnuRefpropB.Checked = True Then

            mnuRefpropB.Checked = False

            If gblnFlgRetrieve Then
                MsgBox(modWordReading(gstrMainWordFile, 214), MsgBoxStyle.OkOnly, "RECIPW")  '// REFPROP未使用です．（冷媒物性値不足）
            End If

            '// REFPROP対象外冷媒物性値を削除
            cboRef.Items.Clear()
            With gobjRefrigerant
                ' The normal list is parsed the same way as the REFPROP list.
                Dim strList As String = gobjRefrigerant.ZList()
                Dim arrList As String() = strList.Split(vbTab)
                For i As Integer = 0 To arrList.Length - 1
                    If arrList(i) = String.Empty Then
                    Else
                        cboRef.Items.Add(arrList(i))
                    End If
                Next i
                ' After the first entry is selected, the item at index 4 is removed, so this
                ' branch needs at least five entries or RemoveAt throws
                ' ArgumentOutOfRangeException.
                cboRef.SelectedIndex = 0
            End With

            '// REFPROP計算対象外冷媒物性値を削除
            cboRef.Items.RemoveAt(4)

        End If


        Dim strTmp As String = String.Empty, strMsg As String = String.Empty,
            strCRLF As String = String.Empty

        ' Old results and text boxes are cleared before new values are written, since the
        ' refrigerant may have changed.
        Call frmResultFalse()
        Call frmTxtInitialize()

        mstrRef = Trim(cboRef.Text)
        strPcUnit = Trim(cboPc.Text)
        strPeUnit = Trim(cboPe.Text)

        ' Both pressures are recalculated from the stored temperatures for the newly selected
        ' refrigerant, then converted to the unit chosen in cboPc/cboPe for display.
        msngPc = gobjRefrigerant.Zpres(mstrRef, msngTc)
        msngPe = gobjRefrigerant.Zpres(mstrRef, msngTe)

        txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPcUnit, msngPc), "Off", strPcUnit)
        txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPeUnit, msngPe), "Off", strPeUnit)


        '//--------------------------------------------------------------------------------------------------
        '// CYCHCK; 高低圧力比チェック　組み合わせのチェック（正常）
        '//--------------------------------------------------------------------------------------------------
        mintCylL = CType(cboCylL.Text, System.Int16)
        ' The cylinder count must be read before RcLoadCboSetting refills cboLoadL for this
        ' refrigerant, series and cylinder count. The load is read only afterwards so it reflects
        ' the refilled combo. The high stage follows the same order, and non-numeric combo text
        ' makes CType throw.
        Call RcLoadCboSetting(cboLoadL, mstrRef, mstrSeriL, mintCylL)

        mintLoadL = CType(cboLoadL.Text, System.Int16)
        mintCylH = CType(cboCylH.Text, System.Int16)
        Call RcLoadCboSetting(cboLoadH, mstrRef, mstrSeriH, mintCylH)
        mintLoadH = CType(cboLoadH.Text, System.Int16)


        '//-------------------------------------------------------
        '// Pc,Pe Validate; 大小関係のチェック
        '//-------------------------------------------------------
        If mnuProtect.Checked = False Then

            ' The model check runs only when protect mode is off. A non-empty message ends the
            ' handler at once, skipping the pressure checks, the recalculation and the
            ' gintRefpropFlg update below.
            Call mnuRefpropB_Click_sR_RefModelChk(intEntry, strEntry, flgErr, strPcUnit, strPeUnit, strTmp, strMsg, strCRLF)
            If strMsg <> "" Then Exit Sub

        End If

        ' The last argument is the second character of gintInitFile's decimal text: for 12 the
        ' text is "12", Mid gives "2" and the value passed is 2.
        modChkPd(txtPc, txtTc, mnuProtect, strPcUnit, Trim(cboTc.Text), msngPc, msngTc, msngDrPd, mstrRef, mstrSeriH, mintCylH, CType(Mid(CType(gintInitFile, String), 2, 1), System.Int16))
        modChkPs(txtPe, txtTe, mnuProtect, strPeUnit, Trim(cboTe.Text), msngPe, msngTe, msngDrPs, mstrRef, mstrSeriL, mintCylL, CType(Mid(CType(gintInitFile, String), 2, 1), System.Int16))

        ' Recalculation is triggered by calling the button handler directly, and only when
        ' gflgCalc holds -1.
        If (gflgCalc = -1) Then
            cmdCalc_Click(cmdCalc, New System.EventArgs())
        End If
        Me.Refresh()


        ' gintRefpropFlg records the final state: 3 with the REFPROP list active, 2 without.
        If mnuRefpropB.Checked = True Then
            gintRefpropFlg = 3
        ElseIf mnuRefpropB.Checked = False Then
            gintRefpropFlg = 2
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Public Sub mnuRefpropB_Click_sR_RefModelChk(ByRef intEntry As Short, ByRef strEntry As String, ByRef flgErr As Short, ByRef strPcUnit As String, ByRef strPeUnit As String, ByRef strTmp As String, ByRef strMsg As String, ByRef strCRLF As String)

        strTmp = ""
        strMsg = ""
        strCRLF = vbCrLf

        '// 選択された冷媒物性値セットが、REFPROP対象外
        gobjRar4.RcRefModelChk(gintInitFile, Trim(cboRef.Text), mstrSeriH, mintCylH, flgErr)

        If flgErr = 0 Then strMsg = modWordReading(gstrMainWordFile, 255)         '// REFPROP計算対象外
        gobjRar4.RcRefModelChk(gintInitFile, Trim(cboRef.Text), mstrSeriL, mintCylL, flgErr)

        If flgErr = 0 Then
            strTmp = modWordReading(gstrMainWordFile, 256)               '// REFPROP計算対象外
            If strMsg <> "" Then
                strMsg = strMsg & strCRLF & strTmp
            Else
                strMsg = strTmp
            End If
        End If

        '//-----------------------------------------------
        '//　エラーメッセージ
        '//-----------------------------------------------
        If strMsg <> "" Then
            If gblnFlgRetrieve Then MsgBox(strMsg, MsgBoxStyle.OkOnly, "RECIPW")
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        End If

    End Sub
#End Region

    ''' <summary>
    ''' Characters 21 to 24 of gstrEdition decide whether the oil-consumption menu shows; if the
    ''' edition text is too short, Mid returns a shorter or empty string and the menu is hidden.
    ''' </summary>
    Private Sub frmOilConIndiSetting()

        '油消費量用のサブルーチン

        Dim strEdi As String = Mid(gstrEdition, 21, 4)

        If strEdi = "Leur" Then
            Me.mnuOilCon.Visible = True
        Else
            Me.mnuOilCon.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Init runs each time the form becomes visible, not only on first load; hiding the form does
    ''' nothing.
    ''' </summary>
    Private Sub frmReSepa_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged

        If Visible = True Then

            Call Init()
        End If
    End Sub
    ''' <summary>
    ''' Copies a positional record into the form's fields and globals. Each index fixes which value
    ''' a slot holds, and skipped indices are slots not read here. The array needs at least 366
    ''' elements because the highest index read is 365. Most assignments convert the string
    ''' implicitly, so text that isn't a valid number or Boolean for its target raises
    ''' InvalidCastException.
    ''' </summary>
    Private Sub ProjectToRecipw(ByVal arrFileData As String())
        ' 引数の内容をグローバルに代入
        msngTc = arrFileData(0)
        msngTm = arrFileData(1)
        msngTe = arrFileData(2)
        msngSh = arrFileData(3)
        msngSc = arrFileData(4)
        msngShm = arrFileData(6)
        msngScm = arrFileData(7)
        msngTs = arrFileData(9)
        msngTs = arrFileData(10)
        msngT2S = arrFileData(11)
        msngT2L = arrFileData(13)
        msngT2 = arrFileData(14)
        msngPd = arrFileData(17)
        msngPm = arrFileData(18)
        msngPs = arrFileData(19)
        msngPe = arrFileData(20)
        msngDrPs = arrFileData(22)
        msngDrPd = arrFileData(23)

        msngRpmH = arrFileData(34)
        msngRpmL = arrFileData(35)

        msngEvH = arrFileData(41)
        msngEvL = arrFileData(42)

        msngKwH = arrFileData(46)
        msngKwL = arrFileData(47)

        msngRT = arrFileData(49)
        msngVTHH = arrFileData(77)
        msngVTHL = arrFileData(78)

        mstrRef = arrFileData(111)
        mstrSeriL = arrFileData(116)
        mstrModelH = arrFileData(121)
        mstrModelL = arrFileData(122)

        msngEvCoeff = arrFileData(168)
        msngKwCoeff = arrFileData(169)
        msngShIn = arrFileData(171)
        msngCSL = arrFileData(172)

        mflgDXOC = arrFileData(174)
        mflgBooster = arrFileData(176)
        msngGL = arrFileData(178)
        msngQvs = arrFileData(179)
        msngQvd = arrFileData(180)
        msngCOP = arrFileData(181)

        mflgTotalErr = arrFileData(188)
        mstrLimitMsg = arrFileData(189)

        gblnFlgFatalErr = arrFileData(190)
        ' gintInitFile and gstrEdition loaded here are later read by the model and pressure checks
        ' and by frmOilConIndiSetting.
        gintInitFile = arrFileData(191)
        gstrEdition = arrFileData(192)

        msngRTh = arrFileData(203)
        msngCOPh = arrFileData(204)
        msngCOPt = arrFileData(205)
        mflgNotCalc = CBool(arrFileData(209))
        mflgIntCooler = CBool(arrFileData(210))
        mflgGusCooler = CBool(arrFileData(211))
        msngRTM = arrFileData(212)
        msngRTIC = arrFileData(213)
        msngRTGC = arrFileData(214)
        msngGM = arrFileData(215)
        msngGH = arrFileData(216)
        msngGmIc = arrFileData(217)
        msngGmGc = arrFileData(218)
        msngGmSL = arrFileData(220)
        msngQvm = arrFileData(221)
        msngQvIc = arrFileData(222)
        msngQvGc = arrFileData(223)
        msngQvSL = arrFileData(225)
        mstrSeriH = arrFileData(226)
        ' Only some slots go through CType or CBool; the rest rely on implicit conversion to the
        ' field's declared type.
        mintCylH = CType(arrFileData(227), System.Int16)
        mintCylL = CType(arrFileData(228), System.Int16)
        mintLoadH = arrFileData(229)
        mintLoadL = arrFileData(230)

        msngToilH = arrFileData(231)
        msngToilL = arrFileData(232)

        mflgwithOCH = CBool(arrFileData(233))
        mflgwithOCL = CBool(arrFileData(234))
        mflgDXOCH = CBool(arrFileData(235))
        mflgDXOCL = CBool(arrFileData(236))
        mflgWOCH = CBool(arrFileData(237))
        mflgWOCL = CBool(arrFileData(238))

        msngOHRH = arrFileData(239)
        msngOHRL = arrFileData(240)
        msngGmDxOcH = arrFileData(241)
        msngGmDxOcL = arrFileData(242)
        msngQvDxOcH = arrFileData(243)
        msngQvDxOcL = arrFileData(244)
        msngJHRH = arrFileData(245)
        msngJHRL = arrFileData(246)

        msngOilconsumptionH = arrFileData(247)
        msngOilconsumptionL = arrFileData(248)
        msngOilaftersepaH = arrFileData(249)
        msngOilaftersepaL = arrFileData(250)
        msngPc = arrFileData(251)
        ' This is the same flag mnuRefpropB_Click later sets to 2 or 3.
        gintRefpropFlg = arrFileData(252)
        gintRefpVer = arrFileData(253)

        ' Slots 315 to 365 restore menu, option and text-colour settings into globals rather than
        ' form fields.
        gblnFlgMnuDropPress = arrFileData(315)
        gblnFlgMnuGasCooler = arrFileData(316)
        gblnFlgMnuRTh = arrFileData(317)
        gblnFlgMnuJHRf = arrFileData(318)
        gblnFlgMnuGD2 = arrFileData(319)
        gintFlgOptType = arrFileData(320)
        gstrFlgFlyWheel = arrFileData(321)
        gsngFlgTxtTtlDeg = arrFileData(322)
        gintFlgSclShPc = arrFileData(323)

        gblnFlgMnuDetail = arrFileData(324)
        gblnFlgMnuProtect = arrFileData(325)
        gblnFlgMnuEv = arrFileData(326)
        gblnFlgMnuCoeff = arrFileData(327)
        gstrFlgTxtEvF = arrFileData(328)
        gstrTxtBKWF = arrFileData(329)
        gblnFlgMnuOldSeries = arrFileData(330)
        gintFlgMnuValve = arrFileData(331)
        gintFlgMnuPerformance = arrFileData(332)
        gblnFlgMnuEdition = arrFileData(333)
        gblnFlgMnuCbtn = arrFileData(334)
        gintFlgMnuOilCoolerType = arrFileData(335)

        gblnFlgOptiPd = arrFileData(336)
        gstrTxtTpinch = arrFileData(337)
        gstrTxtTapro = arrFileData(338)
        gstrTxtTWaterIn = arrFileData(339)
        gstrTWaterOut = arrFileData(340)

        gintRMnuUnit = arrFileData(341)
        gblnRMnuUSindi = arrFileData(342)
        gblnFlgRMnuSL = arrFileData(343)
        gblnFlgRMnuIntCooler = arrFileData(344)
        gblnFlgRMnuRef = arrFileData(345)
        gblnFlgRMnuRefprop = arrFileData(346)

        gblnFlgRMnuRefpropB = arrFileData(347)
        gblnfrmGD2 = arrFileData(348)
        gblnfrmGusCooler = arrFileData(349)
        gblnfrmOptionFactor = arrFileData(350)
        gblnfrmRstrq = arrFileData(351)
        gblnfrmShSetting = arrFileData(352)
        gblnFlgmnuSh = arrFileData(353)
        gblnFlgMnuSelectModel = arrFileData(354)
        gstrFlgTxtRequiredRT = arrFileData(355)
        gstrFlgcboRequiredRT = arrFileData(356)
        gstrFlgCboSelectModel = arrFileData(357)
        gstrFlgColorTxtPc = arrFileData(358)
        gstrFlgColorTxtSc = arrFileData(359)
        gstrFlgColorTxtTc = arrFileData(360)
        gstrFlgColorTxtShm = arrFileData(361)
        gstrFlgColorTxtSh = arrFileData(362)
        gstrFlgColorTxtTe = arrFileData(363)
        gstrFlgColorTxtPe = arrFileData(364)
        gstrFlgColorTxtScm = arrFileData(365)
    End Sub




End Class
End Namespace
