Imports CalroLio.RecipW.basRECIPW
Imports VB = Microsoft.VisualBasic

Namespace RecipW
Partial Friend Class frmReCom
    Inherits System.Windows.Forms.Form

#Region "Declear Variables"
    'Option Checkbox flag
    'Others flag

    'Common Value
    'Ts,T2,Pd,Pm,Ps
    'VthL,VthH, added 1996/12/1
    'Calculation
    'Add COP and COPm in system line2 19 Aug 2000
    '...added on 18/Nov/2001 for ver4 windows
    '...end of adding

    'Error message
#End Region

    ''' <summary>
    ''' Toggles between the REFPROP B refrigerant list and the standard list. It then refills
    ''' cboRef, recomputes Pc and Pe for the first refrigerant in the new list, and rechecks and
    ''' recalculates.
    ''' </summary>
    Public Sub mnuRefpropB_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRefpropB.Click
        Dim intStatement As Short, flgErr As Short
        Dim strStatement As String = String.Empty

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim strPcUnit As String
        Dim strPeUnit As String

        If Not mnuRefpropB.Checked Then

            mnuRefpropB.Checked = True

            'Get refrigerant from gobjRefrigerant
            cboRef.Items.Clear()
            ' Both lists come as one tab-separated string. Empty pieces from doubled or trailing
            ' tabs are skipped, so only real names are added.
            Dim lList As String = gobjRefrigerant.ZList_Refprop
            'Split ListString to each materials
            Dim lArray() As String = lList.Split(vbTab)
            Dim j As Integer
            For j = 0 To lArray.Length - 1
                If lArray(j) = String.Empty Then            'Skip if no data
                Else
                    'Add materials to cboRef
                    cboRef.Items.Add(lArray(j))
                End If
            Next
            ' An empty list leaves nothing selected, because setting SelectedIndex 0 on an empty
            ' combo throws.
            If cboRef.Items.Count > 0 Then
                cboRef.SelectedIndex = 0
            End If

            If Common.basGlobal.gblnFlgRetrieve Then
                MsgBox(modWordReading(gstrMainWordFile, 210), MsgBoxStyle.OkOnly, "RECIPW")
            End If

        Else
            If mnuRefpropB.Checked = True Then
                mnuRefpropB.Checked = False
                'Get refrigerant from gobjRefrigerant
                If Common.basGlobal.gblnFlgRetrieve Then
                    MsgBox(modWordReading(gstrMainWordFile, 214), MsgBoxStyle.OkOnly, "RECIPW")
                End If
                cboRef.Items.Clear()
                With gobjRefrigerant
                    Dim lList As String = gobjRefrigerant.ZList
                    'Split ListString to each materials
                    Dim lArray() As String = lList.Split(vbTab)
                    Dim i As Integer
                    For i = 0 To lArray.Length - 1
                        If lArray(i) = String.Empty Then            'Skip if no data
                        Else
                            'Add materials to cboRef
                            cboRef.Items.Add(lArray(i))
                        End If
                    Next
                    cboRef.SelectedIndex = 0
                End With
                ' Removes the fifth entry of the standard list, which must therefore hold at least
                ' five names. Selection stays on index 0, which is not affected.
                cboRef.Items.RemoveAt(4)
            End If
        End If

        Call frmSelectFalse()                     'Number setting 1998/01
        Call frmResultFalse()
        Call frmTxtInitialize()

        ' After the refill the combo shows its first entry, so the refrigerant used from here on
        ' is that entry, not the one chosen before the switch.
        mstrRef = Trim(cboRef.Text)                     'Get Refrigerant
        strPcUnit = Trim(cboPc.Text)                    'Get PcUnit
        strPeUnit = Trim(cboPe.Text)                    'Get PeUnit

        ' The saturation temperatures are kept and the pressures follow the new refrigerant.
        msngPc = gobjRefrigerant.Zpres(mstrRef, msngTc)
        msngPe = gobjRefrigerant.Zpres(mstrRef, msngTe)
        'UPGRADE_WARNING: ｵﾌﾞｼﾞｪｸﾄ txtPc.Text のﾃﾞﾌｫﾙﾄ ﾌﾟﾛﾊﾟﾃｨに応じてｶｽﾀﾑ ｱｸｼｮﾝが必要な場合があります
        txtPc.Text = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_Pres(strPcUnit, msngPc), "Off", strPcUnit)
        'UPGRADE_WARNING: ｵﾌﾞｼﾞｪｸﾄ txtPe.Text のﾃﾞﾌｫﾙﾄ ﾌﾟﾛﾊﾟﾃｨに応じてｶｽﾀﾑ ｱｸｼｮﾝが必要な場合があります
        txtPe.Text = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_Pres(strPeUnit, msngPe), "Off", strPeUnit)

        ' In model-selection mode no checks or recalculation run; only the pressures shown change.
        If Not mnuSelectModel.Checked Then
            'Add Check Ref & Model code 1996/12/25
            If Not mnuProtect.Checked Then
                Call mnuRefpropB_Click_sR_RefModelChk(intStatement, strStatement, flgErr, strPcUnit, strPeUnit)

                ' 0 means the refrigerant does not suit the model. Leaving here skips Refresh, but
                ' gintRefpropFlg still follows the menu. The helper has already restored the cursor.
                If flgErr = 0 Then
                    If mnuRefpropB.Checked = True Then gintRefpropFlg = 3 Else gintRefpropFlg = 2
                    Exit Sub
                End If
            End If

            Call modChkPd(txtPc, txtTc, mnuProtect, strPcUnit, Trim(cboTc.Text), msngPc, msngTc, msngDrPd, mstrRef, mstrSeri, mintCyl, Mid(gintInitFile, 2, 1))           'ADD 1998
            Call modChkPs(txtPe, txtTe, mnuProtect, strPeUnit, Trim(cboTe.Text), msngPe, msngTe, msngDrPs, mstrRef, mstrSeri, mintCyl, Mid(gintInitFile, 2, 1))           'ADD 1998
            ' -1 is VB's True.
            If gflgCalc = -1 Then
                Call cmdCalc_Click(cmdCalc, New System.EventArgs())   'Change 1998
            End If
        End If
        Call Me.Refresh()

        ' The saved project stores this flag, and ProjectToRecipw reads it back.
        If mnuRefpropB.Checked = True Then
            gintRefpropFlg = 3
        ElseIf mnuRefpropB.Checked = False Then
            gintRefpropFlg = 2
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Checks the selected refrigerant against the current series and cylinder count. The result
    ''' comes back in flgErr, and 0 means the pair is rejected. It reads cboRef.Text directly rather
    ''' than mstrRef.
    ''' </summary>
    Sub mnuRefpropB_Click_sR_RefModelChk(ByRef intEntry As Short, ByRef strEntry As String, ByRef flgErr As Short, ByRef strPcUnit As String, ByRef strPeUnit As String)
        '***
        '***Check Refrigerant and Model

        gobjRar4.RcRefModelChk(gintInitFile, Trim(cboRef.Text), mstrSeri, mintCyl, flgErr)
        If flgErr = 0 Then
            ' The message appears only when gblnFlgRetrieve is set. Otherwise the rejection is
            ' silent, and the caller still stops.
            If Common.basGlobal.gblnFlgRetrieve Then
                MsgBox(modWordReading(gstrMainWordFile, 254), MsgBoxStyle.OkOnly, "RECIPW")
            End If
            ' The caller exits on this result without resetting the cursor, so it is reset here.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If

    End Sub

    Private Sub frmOilConIndiSetting()  'ADD 2001/05/08
        ' Mid is 1-based and reads four characters from position 21. A shorter edition string
        ' gives a shorter or empty result, which falls to Else and hides the menu.
        Select Case Mid(Common.basGlobal.gstrEdition, 21, 4)
            Case "Leur"
                mnuOilCon.Visible = True
            Case Else
                mnuOilCon.Visible = False
        End Select
    End Sub

    Private Sub frmReCom_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Init runs every time the form is shown, not only on first load. Hiding also raises this
        ' event, but the Visible test skips it.
        If Me.Visible Then Call Init()
    End Sub

    ''' <summary>
    ''' Copies one saved project record into this form's fields and into shared globals, so loading
    ''' a project also changes settings that other code reads. Each value has a fixed index, so the
    ''' record must hold at least 366 entries. Indexes not read here (5, 8, 12, 16, 21 and others)
    ''' are ignored. No control is touched, so the screen is refreshed elsewhere.
    ''' </summary>
    Private Sub ProjectToRecipw(ByVal arrFileData() As String)
        ''Procedure Name : ProjectToRecipw
        ''Returns         : Nothing
        ''Arguments       : arrFileData
        ''Description     : Set values from Project to RECIP

        'Common Value
        ''Temperature setting
        msngTc = arrFileData(0)          'Temp in Condenser
        msngTm = arrFileData(1)          'Temp in Mixing door
        msngTe = arrFileData(2)          'Temp in Evaporator
        ''Superheat and subcool setting
        msngSh = arrFileData(3)          'Superheat
        msngSc = arrFileData(4)          'Subcool
        msngShm = arrFileData(6)         'Shm(ShIn+Shメ(Mixing door))
        msngScm = arrFileData(7)         'Scm(Sc+ScL(Liquid line))
        ''Suction gas temperature at compressor
        msngTs = arrFileData(9)         'DTs/DTsL
        ' Index 10 overwrites the value just read from index 9, so only index 10 reaches msngTs.
        msngTs = arrFileData(10)        'DTs/DTsL
        msngT2S = arrFileData(11)        'Tdis for Dry end intercooler or Desuperheater
        msngT2L = arrFileData(13)        'Tdis for lubrication
        msngT2 = arrFileData(14)        'Tdis
        msngToil = arrFileData(15)       'Toil
        ''Pressure setting
        msngPd = arrFileData(17)         'Pd
        msngPm = arrFileData(18)         'Pm
        msngPs = arrFileData(19)         'Ps
        msngPe = arrFileData(20)         'Pe
        msngDrPs = arrFileData(22)       'DrPs
        msngDrPd = arrFileData(23)       'DrPd

        ''Volumetric efficiency
        msngEvH = arrFileData(41)         'Ev for High stage
        msngEvL = arrFileData(42)         'Ev for Low stage
        ''Power Consumption
        msngKw = arrFileData(45)          'Kw
        ''Refrigeration Tons
        msngRT = arrFileData(49)          'RT

        ''Volume flow rate thoretical
        msngVTHH = arrFileData(77)           'Vth for Mixing door stage (3-stage, 2-stage)
        msngVTHL = arrFileData(78)           'Vth for Low  stage (3-stage, 2-stage, 1-stage)

        'Result Value
        mstrRef = arrFileData(111)       'Refrigerant value
        mstrSeri = arrFileData(115)      'Machine Series
        mintCyl = arrFileData(164)       'Number of Cylinders
        mintLoad = arrFileData(165)      'Loading level
        msngRpm = arrFileData(166)       'RPM
        mstrModel = arrFileData(167)     'TENRO Model
        msngEvCoeff = arrFileData(168)   'Coefficient of Ev
        msngKwCoeff = arrFileData(169)   'Coefficient of Kw
        msngShIn = arrFileData(171)      'ShIn
        msngCSL = arrFileData(172)       'Common Suction Line
        mflgWithOC = arrFileData(173)     'Option Checkbox flag
        mflgDXOC = arrFileData(174)      'Option Checkbox flag
        mflgWOC = arrFileData(175)       'Option Checkbox flag
        mflgBooster = arrFileData(176)   'Option Checkbox flag

        ''COND
        msngOHR = arrFileData(177)       'Oil Heat Rejection
        msngGL = arrFileData(178)        'Refrigerant flow rate in Low stage
        msngQvs = arrFileData(179)       'Vol flow rate of displacementat Suction
        msngQvd = arrFileData(180)       'Vol flow rate of displacementat Discharge
        msngCOP = arrFileData(181)       'Coefficient of performance

        ''Performance
        gsngTo = arrFileData(182)      'To
        gsngTb = arrFileData(183)      'Tb
        gsngToL = arrFileData(184)     'ToL
        gsngTbL = arrFileData(185)     'TbL
        gsngTu = arrFileData(186)       'Tu
        gsngTf = arrFileData(187)       'Tf

        ''Error message
        mflgTotalErr = arrFileData(188) 'Check 2 severities

        mstrLimitMsg = arrFileData(189)   'Refrigerat limit message
        gblnFlgFatalErr = arrFileData(190)

        ' The refrigerant/model check and modChkPd/modChkPs receive this value, and the checks
        ' take its second character through Mid.
        gintInitFile = arrFileData(191)  'DETAIL or NORMAL
        Common.basGlobal.gstrEdition = arrFileData(192)   'TENRO Edition
        msngJHR = arrFileData(194)       'JHR

        '...added on 18/Nov/2001 for ver4 windows 8.6 oil consumption and GD2 for interface with windographos
        msngOilconsumption = arrFileData(195)           'Oil consumption
        msngGD2 = arrFileData(196)                      'GD2
        '...end of adding
        gflgFlyWheel = arrFileData(197)
        gstrFlyWheel = arrFileData(198)                 'Flyweel Output, 2008/03/21
        'Copy from frmRECIP(Protect)
        msngRTh = arrFileData(203)      'RTh
        msngCOPh = arrFileData(204)     'COP
        msngCOPt = arrFileData(205)     'COPt

        msngOilaftersepa = arrFileData(208) '### ADDED ON 18/1/2003 for VER4
        ' CBool accepts "True"/"False" or numeric text, and CShort(True) is -1. These flags
        ' therefore hold -1 or 0, the same convention as the gflgCalc = -1 test.
        mflgNotCalc = CShort(CBool(arrFileData(209)))
        mflgIntCooler = CShort(CBool(arrFileData(210)))
        mflgGusCooler = CShort(CBool(arrFileData(211)))

        msngRTM = arrFileData(212)
        msngRTIC = arrFileData(213)
        msngRTGC = arrFileData(214)
        msngGM = arrFileData(215)
        msngGH = arrFileData(216)
        msngGmIc = arrFileData(217)
        msngGmGc = arrFileData(218)
        msngGmDxOc = arrFileData(219)
        msngGmSL = arrFileData(220)
        msngQvm = arrFileData(221)
        msngQvIc = arrFileData(222)
        msngQvGc = arrFileData(223)
        msngQvDxOc = arrFileData(224)
        msngQvSL = arrFileData(225)

        'Change 1998 ->
        msngPc = arrFileData(251)      'Pc

        'Refprop set variable                           'Add 1999
        gintRefpropFlg = arrFileData(252)
        gintRefpVer = arrFileData(253)                  'Add 1999
        'Change 1998 <-

        '''Project Check Mark
        gblnFlgMnuDropPress = arrFileData(315)
        gblnFlgMnuGasCooler = arrFileData(316)
        gblnFlgMnuRTh = arrFileData(317)
        gblnFlgMnuJHRf = arrFileData(318)
        gblnFlgMnuGD2 = arrFileData(319)
        gintFlgOptType = arrFileData(320)
        gstrFlgFlyWheel = arrFileData(321)                  'Add 1999
        gsngFlgTxtTtlDeg = arrFileData(322)                 'Add 1999
        gintFlgSclShPc = arrFileData(323)                   'Add 1999
        gblnFlgMnuDetail = arrFileData(324)
        gblnFlgMnuProtect = arrFileData(325)
        gblnFlgMnuEv = arrFileData(326)
        gblnFlgMnuCoeff = arrFileData(327)
        gstrFlgTxtEvF = arrFileData(328)
        gstrTxtBKWF = arrFileData(329)            'Change 2002/01/14
        gblnFlgMnuOldSeries = arrFileData(330)          'Add 1999
        gintFlgMnuValve = arrFileData(331)              'Add 1999
        gintFlgMnuPerformance = arrFileData(332)        'Add 1999
        gblnFlgMnuEdition = arrFileData(333)            'Add 1999
        gblnFlgMnuCbtn = arrFileData(334)               'Add 1999
        gintFlgMnuOilCoolerType = arrFileData(335)      'Add 2001/03/21
        gblnFlgOptiPd = arrFileData(336)

        'Tpinch
        gstrTxtTpinch = arrFileData(337) 'Change 2002/01/16 ->
        gstrTxtTapro = arrFileData(338)
        gstrTxtTWaterIn = arrFileData(339)
        gstrTWaterOut = arrFileData(340)

        ''Rmenu check mark
        gintRMnuUnit = arrFileData(341)
        gblnRMnuUSindi = arrFileData(342)
        gblnFlgRMnuSL = arrFileData(343)
        gblnFlgRMnuIntCooler = arrFileData(344)
        gblnFlgRMnuRef = arrFileData(345)
        gblnFlgRMnuRefprop = arrFileData(346)
        gblnFlgRMnuRefpropB = arrFileData(347)

        ''Fram name
        gblnfrmGD2 = arrFileData(348)
        gblnfrmGusCooler = arrFileData(349)
        gblnfrmOptionFactor = arrFileData(350)
        gblnfrmRstrq = arrFileData(351)
        gblnfrmShSetting = arrFileData(352)

        gblnFlgmnuSh = arrFileData(353)                 'Add 1999
        gblnFlgMnuSelectModel = arrFileData(354)        'Add 1999
        gstrFlgTxtRequiredRT = arrFileData(355)         'Add 1999
        gstrFlgcboRequiredRT = arrFileData(356)         'Add 1999
        gstrFlgCboSelectModel = arrFileData(357)        'Add 1999
        gstrFlgColorTxtPc = arrFileData(358)            'Add 1999
        gstrFlgColorTxtSc = arrFileData(359)            'Add 1999
        gstrFlgColorTxtTc = arrFileData(360)            'Add 1999
        gstrFlgColorTxtShm = arrFileData(361)           'Add 1999
        gstrFlgColorTxtSh = arrFileData(362)            'Add 1999
        gstrFlgColorTxtTe = arrFileData(363)       'Add 1999
        gstrFlgColorTxtPe = arrFileData(364)      'Add 1999
        gstrFlgColorTxtScm = arrFileData(365)      'Add 1999

    End Sub
End Class
End Namespace
