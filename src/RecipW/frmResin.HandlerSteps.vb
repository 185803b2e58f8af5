' Holds step routines that the frmResin form's handlers call. They reset working fields to fixed
' defaults, run the refrigerant and model check through gobjRar4, refresh unit captions and
' converted values on screen, append conditional note lines to a result text, and route clicks on
' an input box into calculator entry. State passes through form fields and g-prefixed globals, and
' callers read results back from ByRef arguments such as intflgerr, flgPoint, strTotal and
' strItem. The result writers all share one identical argument list, so a caller can run them one
' after another on the same strTotal. The unit routines convert the stored fields for display and
' never read the text boxes back, so the fields must already hold current values.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports CalroLio.Common

Namespace RecipW
Partial Friend Class frmResin
    Inherits System.Windows.Forms.Form

    '''''''<Summary>
    ''' frmResin.frmResin:Initialize conditions
    ''' </Summary>
    Public Sub frmResin_Load_frmRsinValInitSetting(ByRef strEntry As String, ByRef intCounter As Short, _
                                      ByRef strTmp As String, ByRef intPerformance As Short, ByRef intUnit As Short, _
                                      ByRef dblP As Double, ByRef blnFlgRefprop_memo As Boolean, ByRef intI As Short)

        'Initial condition
        msngEvCoeff = 1 'Default
        msngKwCoeff = 1 'Default
        ' Tc, Te, Sh and Sc come from entries 1, 2, 4 and 5 of the global gdblTCus array, narrowed
        ' from Double to Single, so each keeps only about seven significant digits. Entry 3 is not
        ' read here, and gdblTCus needs an upper bound of at least 5 or these lines raise an index
        ' error.
        msngTc = CType(gdblTCus(1), Single)
        msngTe = CType(gdblTCus(2), Single)
        ' The two Dr fields and msngShIn start at zero and mintLoad at 100 rather than from
        ' gdblTCus, so they do not follow the global set.
        msngDrPd = 0
        msngDrPs = 0
        msngSh = CType(gdblTCus(4), Single)
        msngShIn = 0
        msngSc = CType(gdblTCus(5), Single)
        msngRpm = 1000
        mintLoad = 100
        msngToil = 45
        ' gstrdetail is a global, so this load step also resets it for any other code that reads
        ' it, while mstrJHR is the form's own field. Both hold the text "off" rather than a
        ' Boolean.
        gstrdetail = "off"
        mstrJHR = "off"
        ' These last five defaults are fixed numbers with no link to gdblTCus, so a change to any
        ' of them has to be made here.
        msngGcOut = 20
        msngdTPinch = 3
        msngTwIn = 15
        msngTwOut = 90
        msngdTapro = 5
    End Sub

    '''''''<summary>
    '''''''frmResin.CmdCalc_Click:Ref&Model check
    '''''''</summary>
    '''''''<remarks></remarks>
    Public Sub cmdCalc_Click_sS_RefModelChk(ByRef intflgerr As Short, ByRef strMsg As String, ByRef strRtUnit As String, ByRef strKwUnit As String)
        ''' Ref & model check
        gobjRar4.RcRefModelChk(gintInitFile, mstrRef, mstrSeri, mintCyl, intflgerr)
        ' RcRefModelChk reports back only through intflgerr. The steps below run only when that
        ' flag is zero, and a nonzero value is left for the caller to act on.
        If intflgerr = 0 Then
            ' gblnFlgRetrieve is a global. When it is True, entry 254 of the main word file is
            ' shown in a modal box titled RECIPW.
            If gblnFlgRetrieve = True Then
                MsgBox(modWordReading(gstrMainWordFile, 254), vbOKOnly + vbDefaultButton1, "RECIPW")
            End If

            ' MsgBox blocks, so the cursor returns to the default arrow only after the user closes
            ' the box. On a nonzero flag, whatever cursor the caller set stays in place.
            Cursor.Current = System.Windows.Forms.Cursors.Default
        End If

    End Sub

    '''''''<summary>
    '''''''frmResin.mnuCalc_Click:Ref&Model check
    '''''''</summary>
    '''''''<remarks></remarks>
    Public Sub mnuCalc_Click_sS_RefModelChk(ByRef intflgerr As Short)
        ''' Ref & model check
        gobjRar4.RcRefModelChk(gintInitFile, mstrRef, mstrSeri, mintCyl, intflgerr)

        ' Runs the same check with the same arguments as the button path but never resets
        ' Cursor.Current, so a menu caller that changed the cursor must restore it itself.
        If intflgerr = 0 Then
            If gblnFlgRetrieve = True Then
                MsgBox(modWordReading(gstrMainWordFile, 254), vbOKOnly + vbDefaultButton1, "RECIPW")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Unlike the other two checks, this passes Trim(cboRef.Text) instead of mstrRef. The
    ''' refrigerant currently shown in the combo is therefore tested, with leading and trailing
    ''' spaces removed, before it is stored, and the result returns through flgErr.
    ''' </summary>
    Public Sub mnuRefpropB_Click_sR_RefModelChk(ByRef flgErr As Short)
        'Ref & model check
        gobjRar4.RcRefModelChk(gintInitFile, Trim(cboRef.Text), mstrSeri, mintCyl, flgErr)
        If flgErr = 0 Then
            If gblnFlgRetrieve = True Then
                MsgBox(modWordReading(gstrMainWordFile, 254), vbOKOnly + vbDefaultButton1, "RECIPW")
            End If

            Cursor.Current = System.Windows.Forms.Cursors.Default
        End If

    End Sub

#Region "Unit change data setting to text box2"

    '''''<summary>
    '''''Execute the necessary data of unit changing process 
    '''''</summary>
    Public Sub mnuUnit_Click_sCmbTxtSetting()

        ' Copies the current global unit names into each unit combo: temperature for Tc, Te, Sh,
        ' Sc and GCout, pressure for Pc and Pe, capacity for RT and RequiredRT, and power for KW.
        ' Setting Text on a combo box can raise its change events, so any handler tied to these
        ' combos runs during this step.
        cboTc.Text = gstrTempUnit
        cboTe.Text = gstrTempUnit
        cboSh.Text = gstrTempUnit
        cboSc.Text = gstrTempUnit
        cboPc.Text = gstrPresUnit
        cboPe.Text = gstrPresUnit
        ' cboRT and cboRequiredRT both take gstrCapaUnit, so after this step the two capacity
        ' combos show the same unit.
        cboRT.Text = gstrCapaUnit
        cboKW.Text = gstrPowerUnit
        cboRequiredRT.Text = gstrCapaUnit
        cboGCout.Text = gstrTempUnit

    End Sub


    '''''<summary>
    '''''frmResin.mnuUnit_Click:Change the unit and value
    '''''</summary>
    '''''<remarks></remarks>
    Public Sub mnuUnit_Click_sTxtValChng()

        '''Unit change data setting to text box2
        txtTc.Text = gobjRar3.RoundFormat((IndiUnitCh_Temp(gstrTempUnit, (CSng(msngTc)))), "Off", gstrTempUnit)
        ' Each value is rebuilt from its stored field, converted to the chosen unit and then
        ' rounded by RoundFormat for that unit. Because the field is never overwritten with the
        ' rounded text, repeated unit changes do not pile up rounding. Outside the supercritical
        ' case, msngPc is first recomputed from msngTc for mstrRef through gobjRefrigerant.Zpres,
        ' and this must happen before the txtPc line reads it.
        If gflgSuperCritical = False Then
            msngPc = CSng(gobjRefrigerant.Zpres(mstrRef, CDbl(msngTc)))
        End If
        ' When gflgSuperCritical is True, msngPc is shown exactly as stored, with no link to the
        ' current temperature.
        txtPc.Text = gobjRar3.RoundFormat((IndiUnitCh_Pres(gstrPresUnit, (CSng(msngPc)))), "Off", gstrPresUnit)

        txtTe.Text = gobjRar3.RoundFormat((IndiUnitCh_Temp(gstrTempUnit, (CSng(msngTe)))), "Off", gstrTempUnit)
        ' The Te and Pe pair follows the same rule: msngPe is rebuilt from msngTe unless
        ' gflgSuperCritical is set, and only then is it converted for txtPe.
        If gflgSuperCritical = False Then
            msngPe = CSng(gobjRefrigerant.Zpres(mstrRef, CDbl(msngTe)))
        End If
        txtPe.Text = gobjRar3.RoundFormat((IndiUnitCh_Pres(gstrPresUnit, (CSng(msngPe)))), "Off", gstrPresUnit)

        ' Sh and Sc go through IndiUnitCh_dTemp, not the IndiUnitCh_Temp used for Tc, Te and
        ' GCout, though all of them take gstrTempUnit. Swapping the converter for one of these
        ' lines would change the text it produces.
        txtSh.Text = gobjRar3.RoundFormat((IndiUnitCh_dTemp(gstrTempUnit, (CSng(msngSh)))), "Off", gstrTempUnit)
        txtSc.Text = gobjRar3.RoundFormat((IndiUnitCh_dTemp(gstrTempUnit, (CSng(msngSc)))), "Off", gstrTempUnit)

        ' Capacity and power go to labels rather than text boxes, so the user cannot edit them.
        ' msngKw is passed straight to modUnitChngPower_Indi, while the other fields are wrapped
        ' in CSng.
        lblRTIndi.Text = gobjRar3.RoundFormat((IndiUnitCh_Heat(gstrCapaUnit, (CSng(msngRT)))), "Off", gstrCapaUnit)

        lblKwIndi.Text = gobjRar3.RoundFormat((modUnitChngPower_Indi(gstrPowerUnit, msngKw)), "Off", gstrPowerUnit)

        ' The required-capacity box holds the user's entry. The cboRT change that sets its unit has
        ' already converted it, so it is not taken from msngRT here.

        txtGCOut.Text = gobjRar3.RoundFormat((IndiUnitCh_Temp(gstrTempUnit, (CSng(msngGcOut)))), "Off", gstrTempUnit)

    End Sub

#End Region


#Region "Model message FileOut"

    ''' <summary>
    ''' Appends entry 191 of the main word file when flgBeltMsg is zero; any other value leaves
    ''' strTotal and strItem as they were. Every writer in these regions puts strCRLF before its new
    ''' entry, so the entry follows whatever strTotal already holds, and strItem is left holding the
    ''' last text appended.
    ''' </summary>
    Public Sub frmResultFileOut_sBelt(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, _
                                 ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, _
                                 ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, _
                                 ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, _
                                 ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, _
                                 ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, _
                                 ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, _
                                 ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, _
                                 ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, _
                                 ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, _
                                 ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, _
                                 ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, _
                                 ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, _
                                 ByRef strEv() As String, ByRef strFlyWheel() As String)

        If flgBeltMsg = 0 Then
            strItem = modWordReading(gstrMainWordFile, 191)      'MSGit
            strTotal = strTotal & strCRLF & strItem
        End If

    End Sub

    ''' <summary>
    ''' The test here is the form field mintCyl equal to 16, not any message flag in the argument
    ''' list, and a match appends entry 203.
    ''' </summary>
    Public Sub frmResultFileOut_s16WB(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, _
                                 ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, _
                                 ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, _
                                 ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, _
                                 ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, _
                                 ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, _
                                 ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, _
                                 ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, _
                                 ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, _
                                 ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, _
                                 ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, _
                                 ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, _
                                 ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, _
                                 ByRef strEv() As String, ByRef strFlyWheel() As String)

        If mintCyl = 16 Then
            strItem = modWordReading(gstrMainWordFile, 203)      'MSGit
            strTotal = strTotal & strCRLF & strItem
        End If

    End Sub

    ''' <summary>
    ''' Appends entry 235 when flg12KMsg is zero, the same zero-means-write rule as the belt step.
    ''' </summary>
    Public Sub frmResultFileOut_s12K(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, _
                                 ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, _
                                 ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, _
                                 ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, _
                                 ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, _
                                 ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, _
                                 ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, _
                                 ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, _
                                 ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, _
                                 ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, _
                                 ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, _
                                 ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, _
                                 ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, _
                                 ByRef strEv() As String, ByRef strFlyWheel() As String)

        If flg12KMsg = 0 Then
            strItem = modWordReading(gstrMainWordFile, 235)      'MSGit
            strTotal = strTotal & strCRLF & strItem
        End If

    End Sub

#End Region


#Region "Program Tool menu selection (frmInput)"

    '''''<summary>
    '''''frmResin.mnuProtect,mnuOutFormProtect:Make the selected items
    '''''</summary>
    '''''<remarks></remarks>
    Public Sub frmResultFileOut_sProtect(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, _
                                 ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, _
                                 ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, _
                                 ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, _
                                 ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, _
                                 ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, _
                                 ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, _
                                 ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, _
                                 ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, _
                                 ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, _
                                 ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, _
                                 ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, _
                                 ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, _
                                 ByRef strEv() As String, ByRef strFlyWheel() As String)

        'Program or Tool menu selection
        If mnuProtect.Checked Then
            ' Entry 192 is appended when mnuProtect is checked, and entry 193 follows only if the
            ' form's mflgTotalErr is also zero. Entry 194 depends on mnuOutFormProtect alone. With
            ' both menus checked and mflgTotalErr at 0, three entries are added in the order 192,
            ' 193, 194; with only mnuOutFormProtect checked, just 194 is added.
            strItem = modWordReading(gstrMainWordFile, 192)      'MSGit
            strTotal = strTotal & strCRLF & strItem

            '//ProtectError Message
            If mflgTotalErr = 0 Then
                strItem = modWordReading(gstrMainWordFile, 193)      'MSGit
                strTotal = strTotal & strCRLF & strItem
            End If
        End If

        'Form out menu selection
        If mnuOutFormProtect.Checked Then
            strItem = modWordReading(gstrMainWordFile, 194)      'MSGit
            strTotal = strTotal & strCRLF & strItem
        End If

    End Sub

#End Region

#Region "Model check FileOut"

    ''' <summary>
    ''' Appends entry 205 only when mstrModel equals the text N2K; any other model string adds
    ''' nothing.
    ''' </summary>
    Public Sub frmResultFileOut_sN2K(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, _
                                        ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, _
                                        ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, _
                                        ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, _
                                        ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, _
                                        ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, _
                                        ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, _
                                        ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, _
                                        ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, _
                                        ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, _
                                        ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, _
                                        ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, _
                                        ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, _
                                        ByRef strEv() As String, ByRef strFlyWheel() As String)
        'Mew R Turbo Model is not supported
        If mstrModel = "N2K" Then
            strItem = modWordReading(gstrMainWordFile, 205)          'MSGit (AT-POINT, AT-SHORE)
            strTotal = strTotal & strCRLF & strItem
        End If

    End Sub

    '''''<summary>
    '''''FileOut the message of POWERMATCH and OS
    '''''</summary>
    Public Sub frmResultFileOut_sHTM(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, _
                                            ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, _
                                            ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, _
                                            ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, _
                                            ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, _
                                            ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, _
                                            ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, _
                                            ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, _
                                            ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, _
                                            ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, _
                                            ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, _
                                            ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, _
                                            ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, _
                                            ByRef strEv() As String, ByRef strFlyWheel() As String)

        ' Keyed on the series field mstrSeri equal to HT, and a match appends entry 216.
        If mstrSeri = "HT" Then
            strItem = modWordReading(gstrMainWordFile, 216)      'MSGit
            strTotal = strTotal & strCRLF & strItem
        End If

    End Sub

    '''''<summary>
    '''''FileOut the message of POWERMATCH and OS
    '''''</summary>
    Public Sub frmResultFileOut_Limit(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, _
                                             ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, _
                                             ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, _
                                             ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, _
                                             ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, _
                                             ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, _
                                             ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, _
                                             ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, _
                                             ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, _
                                             ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, _
                                             ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, _
                                             ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, _
                                             ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, _
                                             ByRef strEv() As String, ByRef strFlyWheel() As String)

        ' There is no condition here: mstrLimitMsg is appended after strCRLF on every call, so
        ' when it holds no text the call still adds a bare line break. Whatever sets mstrLimitMsg
        ' must do so before this writer runs.
        strItem = mstrLimitMsg
        strTotal = strTotal & strCRLF & strItem

    End Sub

    '''''<summary>
    '''''FileOut the message of POWERMATCH and OS
    '''''</summary>
    Public Sub frmResultFileOut_Reference(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, _
                                             ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, _
                                             ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, _
                                             ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, _
                                             ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, _
                                             ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, _
                                             ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, _
                                             ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, _
                                             ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, _
                                             ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, _
                                             ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, _
                                             ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, _
                                             ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, _
                                             ByRef strEv() As String, ByRef strFlyWheel() As String)
        ' Entries 281, 218 and 219 are appended in that order on every call, and entry 282 follows
        ' for the five listed refrigerants. For mstrRef = R410A four entries are added; for a name
        ' outside the list, such as R32, three.
        strItem = modWordReading(gstrMainWordFile, 281)      'Heat Pump
        strTotal = strTotal & strCRLF & strItem


        strItem = modWordReading(gstrMainWordFile, 218)
        strTotal = strTotal & strCRLF & strItem
        strItem = modWordReading(gstrMainWordFile, 219)
        strTotal = strTotal & strCRLF & strItem

        ' Only these five names are compared, and they must match mstrRef exactly as written.
        If mstrRef = "R134a" Or mstrRef = "R404A" Or mstrRef = "R507A" Or mstrRef = "R410A" Or mstrRef = "R23" = True Then
            ' Reached when any of the five comparisons holds. VB's Or evaluates all of them, and
            ' the trailing = True only compares the R23 test's result with True, so it leaves that
            ' result unchanged.
            strItem = modWordReading(gstrMainWordFile, 282)
            strTotal = strTotal & strCRLF & strItem
        End If

    End Sub

#End Region


#Region "Click point check"

    ''' <summary>
    ''' modClickPointCheck receives the form, txtPc and the click position, and returns its verdict
    ''' in flgPoint. A value of -1, which is True in VB, starts calculator entry into txtPc.
    ''' </summary>
    Public Sub frmResin_MouseDown_sPcPointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)
        modClickPointCheck(Me, txtPc, X, Y, flgPoint)
        If flgPoint = -1 Then
            modInpCalclator(txtPc)
            ' The Leave handler is called directly with a new EventArgs rather than waiting for
            ' focus to move. Its handling of the entered value therefore runs as soon as
            ' modInpCalclator returns.
            txtPc_Leave(txtPc, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern for txtPe and txtPe_Leave; any flgPoint other than -1 leaves the
    ''' box untouched.
    ''' </summary>
    Public Sub frmResin_MouseDown_sPePointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)
        modClickPointCheck(Me, txtPe, X, Y, flgPoint)
        If flgPoint = -1 Then
            modInpCalclator(txtPe)
            txtPe_Leave(txtPe, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern for txtTc: calculator entry, then txtTc_Leave, only when flgPoint
    ''' comes back as -1.
    ''' </summary>
    Public Sub frmResin_MouseDown_sTcPointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)
        modClickPointCheck(Me, txtTc, X, Y, flgPoint)
        If flgPoint = -1 Then
            modInpCalclator(txtTc)
            txtTc_Leave(txtTc, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern for txtTe, ending in txtTe_Leave.
    ''' </summary>
    Public Sub frmResin_MouseDown_sTePointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)
        modClickPointCheck(Me, txtTe, X, Y, flgPoint)
        If flgPoint = -1 Then
            modInpCalclator(txtTe)
            txtTe_Leave(txtTe, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern for txtSh, ending in txtSh_Leave.
    ''' </summary>
    Public Sub frmResin_MouseDown_sShPointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)
        modClickPointCheck(Me, txtSh, X, Y, flgPoint)
        If flgPoint = -1 Then
            modInpCalclator(txtSh)
            txtSh_Leave(txtSh, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern for txtSc, ending in txtSc_Leave.
    ''' </summary>
    Public Sub frmResin_MouseDown_sScPointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)
        modClickPointCheck(Me, txtSc, X, Y, flgPoint)
        If flgPoint = -1 Then
            modInpCalclator(txtSc)
            txtSc_Leave(txtSc, New System.EventArgs())
        End If
    End Sub

#End Region


    ''' <summary>
    ''' VisibleChanged fires on both show and hide, but Init runs only when the form becomes
    ''' visible. A form that is hidden and shown again therefore runs Init again, not just on first
    ''' display.
    ''' </summary>
    Private Sub frmResin_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then Init()
    End Sub

End Class
End Namespace
