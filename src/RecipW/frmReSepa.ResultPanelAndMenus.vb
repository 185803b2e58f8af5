' Builds parts of a tab-separated result report, switches the result panel on, cleans up when the
' form closes, and handles the menu commands that run and re-run a multi-point calculation. Each
' frmResultFileOut_s helper shares one long ByRef signature and appends a single CRLF-prefixed
' line to the caller's strTotal, so the line order of the report is the order in which a caller
' invokes them. mnuCalc_Click disables the result controls, gets sweep ranges and the side to
' vary, optionally checks the refrigerant and model, and then walks nested rpm, condensing,
' evaporating and load loops. In each pass it prepares the inputs, runs SepaNidan and stores the
' result row, and after the loops it writes the result file and loads the detail view. The passes
' share form-level fields such as msngTc, msngTe, mintCalcCount and msngResult, which the output
' and detail code read afterwards.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports CalroLio.Common
Namespace RecipW
Partial Friend Class frmReSepa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends a version line made of the text for word 156 from the main word file, the program
    ''' version and the program date, separated by strTab. Of the many parameters, only strItem,
    ''' strTotal, strCRLF and strTab are touched; strItem is overwritten through ByRef, so the
    ''' caller sees the label afterwards.
    ''' </summary>
    Public Sub frmResultFileOut_sVersion(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        strItem = modWordReading(gstrMainWordFile, 156)
        strTotal = strTotal & strCRLF & strItem & strTab & gstrRecipwVersion & strTab & gstrRecipwDate
    End Sub

    ''' <summary>
    ''' Appends a fixed "&lt;Data&gt;" marker line and changes nothing else. The caller therefore
    ''' decides which lines fall before and after the marker by the order of its calls.
    ''' </summary>
    Public Sub frmResultFileOut_sStrData(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        strTotal = strTotal & strCRLF & "<Data>"
    End Sub

    ''' <summary>
    ''' Appends the text for word 103 and the current system date, read from the VB DateString
    ''' property, which returns the date as month-day-year text. The value is taken at the moment of
    ''' the call, not when the calculation ran.
    ''' </summary>
    Public Sub frmResultFileOut_sDate(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        strItem = modWordReading(gstrMainWordFile, 103)
        strTotal = strTotal & strCRLF & strItem & strTab & DateString
    End Sub

    ''' <summary>
    ''' Appends the text for word 107 and the refrigerant name in mstrRef, which is the same name
    ''' that mnuCalc_Click passes to the refrigerant and load-entry calls.
    ''' </summary>
    Public Sub frmResultFileOut_sRef(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        strItem = modWordReading(gstrMainWordFile, 107)
        strTotal = strTotal & strCRLF & strItem & strTab & mstrRef
    End Sub

    ''' <summary>
    ''' Appends the high-side model line. The string that modChainStrArray builds from strOptH and
    ''' mintCalcCount is joined straight onto mstrModelH without a tab, so any spacing between them
    ''' must come from that string. mintCalcCount holds the number of points stored by the last run
    ''' of mnuCalc_Click.
    ''' </summary>
    Public Sub frmResultFileOut_sHmodel(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        strItem = modWordReading(gstrMainWordFile, 105)
        strValue = modChainStrArray(strOptH, mintCalcCount)
        strTotal = strTotal & strCRLF & strItem & strTab & mstrModelH & strValue
    End Sub

    ''' <summary>
    ''' Re-enables every result label, result unit combo box, and the print and indicator buttons.
    ''' It is the counterpart of frmResultFalse, which both mnuCalc_Click and mnuCoeff_Click call
    ''' before they recalculate.
    ''' </summary>
    Private Sub frmResultTrue()

        ' Index 0 and index 1 indicator labels exist for both the high (H) and low (L) side, and
        ' all four are switched on together.
        _lblIndiH_0.Enabled = True
        _lblIndiH_1.Enabled = True
        _lblIndiL_0.Enabled = True
        _lblIndiL_1.Enabled = True

        'Result Label(Model)
        lblModel.Enabled = True
        lblModelIndiH.Enabled = True
        lblModelIndiL.Enabled = True

        'Result Label(Oc)
        lblOc.Enabled = True
        lblOcIndiH.Enabled = True
        lblOcIndiL.Enabled = True

        'Result Label(Kw)
        lblKW.Enabled = True
        lblKwIndiH.Enabled = True
        lblKwIndiL.Enabled = True

        'Result ComboBox(Kw)
        cboKW.Enabled = True

        'Result Label(Rt)
        lblRT.Enabled = True
        lblRTIndi.Enabled = True

        'Result ComboBox(Rt)
        cboRT.Enabled = True

        'Result Label(Tm)
        lblTm.Enabled = True
        lblTmIndi.Enabled = True

        'Result ComboBox(Tm)
        cboTm.Enabled = True

        'Result Label(Pm)
        lblPm.Enabled = True
        lblPmIndi.Enabled = True

        'Result ComboBox(Pm)
        cboPm.Enabled = True

        'Print 
        cmdPrint.Enabled = True
        ' cmdIndi is enabled along with cmdPrint, so both become available once results are shown.
        cmdIndi.Enabled = True


    End Sub

    ''' <summary>
    ''' Resets the condensing and evaporating temperature and pressure boxes, both rpm boxes, and
    ''' the Tm and Pm indicator labels to black. FromOle(0) converts OLE colour 0, which is black.
    ''' </summary>
    Private Sub frmTxtInitialize()
        '色は黒色にする
        txtTc.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
        txtPc.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
        lblTmIndi.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
        lblPmIndi.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
        txtTe.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
        txtPe.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
        txtRpmH.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
        txtRpmL.ForeColor = System.Drawing.ColorTranslator.FromOle(0)


    End Sub

    Private Sub Label1_Click()

    End Sub


    ''' <summary>
    ''' On close, clears the FlgRefprop flag on the shared refrigerant object and on all five
    ''' gobjRar objects, and sets gflgRefprop to False. If the form is still visible, it also closes
    ''' the main RecipW form and then the start form.
    ''' </summary>
    Private Sub frmReSepa_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim flgErr As Short
        Dim sGet As Object

        '********************************************
        '* If form close, set refrigerant variables *
        '********************************************

        'Set refrigerant variables
        Dim objRef As ATLRefcat913.ATLRefcat
        ' objRef is only a local alias of gobjRefrigerant. Setting it to Nothing at the end drops
        ' this alias and leaves the global reference in place.
        objRef = gobjRefrigerant
        objRef.FlgRefprop = False
        ' The five objects copy the refrigerant object's flag rather than a literal False, so they
        ' always match whatever value objRef holds after the assignment above.
        gobjRar1.FlgRefprop = objRef.FlgRefprop
        gobjRar2.FlgRefprop = objRef.FlgRefprop
        gobjRar3.FlgRefprop = objRef.FlgRefprop
        gobjRar4.FlgRefprop = objRef.FlgRefprop
        gobjRar5.FlgRefprop = objRef.FlgRefprop
        objRef = Nothing

        gflgRefprop = False

        ' The other two forms are closed only when this form is closed while it is still shown.
        If Me.Visible = True Then
            'up 1998/09/10
            frmRecipW.Close()
            'down 1998/09/10 
            My.Forms.CalroLio_SCREWW_frmStart.Close()
        End If
    End Sub


    ''' <summary>
    ''' Places the input calculator just right of txtRpmH. The screen position is found by adding
    ''' the form, frame and text box offsets: for example, Left 100 + frame 20 + box 50 + width 80
    ''' gives 250. txtRpmH_Leave is then called directly, so the entered value goes through the same
    ''' handling as when the user leaves the box.
    ''' </summary>
    Private Sub lblModelH_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblModelH.DoubleClick
        'txtRpmHの値を計算しデフォルトセットする
        gintInpCalRight = Me.Left + fraComp.Left + txtRpmH.Left + txtRpmH.Width
        gintInpCalTop = Me.Top + fraComp.Top + txtRpmH.Top
        Call modInpCalclator(txtRpmH)
        Call txtRpmH_Leave(txtRpmH, New System.EventArgs())



    End Sub


    ''' <summary>
    ''' Low-side twin of the high-side handler. It positions the calculator at txtRpmL and then runs
    ''' txtRpmL_Leave on the result.
    ''' </summary>
    Private Sub lblModelL_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblModelL.DoubleClick
        'txtRpmLの値を計算しデフォルトセットする
        gintInpCalRight = Me.Left + fraComp.Left + txtRpmL.Left + txtRpmL.Width
        gintInpCalTop = Me.Top + fraComp.Top + txtRpmL.Top
        Call modInpCalclator(txtRpmL)
        Call txtRpmL_Leave(txtRpmL, New System.EventArgs())
    End Sub


    ''' <summary>
    ''' Runs the repeated calculation. It builds a grid of rpm × Tc × Te × load points, stores one
    ''' result row per point in msngResult, and shows the last point's values in the indicator
    ''' labels.
    ''' </summary>
    Public Sub mnuCalc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCalc.Click

        '***************************************
        'ReSepa計算をメニューから実行             *
        '***************************************

        Dim intRpmCount As Short
        Dim intTcCount As Short
        Dim intTeCount As Short
        Dim intCount As Short
        Dim sngRpmS As Single
        Dim sngRpmD As Single
        Dim intRpmN As Short
        Dim sngTcS As Single
        Dim sngTcD As Single
        Dim intTcN As Short
        Dim sngTeS As Single
        Dim sngTeD As Single
        Dim intTeN As Short
        Dim intLoadCount As Short
        Dim intLoadN As Short
        Dim strRtUnit As String = String.Empty, strKwUnit As String = String.Empty, strPmUnit As String = String.Empty, strTmUnit As String = String.Empty, strTcUnit As String = String.Empty
        Dim strTeUnit As String = String.Empty, strPcUnit As String = String.Empty, strPeUnit As String = String.Empty
        Dim strEntry As String = String.Empty
        Dim intHorL As Short
        Dim intTmp As Short
        Dim flgUnload As Short
        Dim sngTmp As Single '設定値
        Dim intTmp2 As Short
        Dim sngTmp2 As Single '計算値
        Dim sngTmp3 As Single '計算値
        Dim flgSite As Short
        Dim intflgerr As Short
        Dim flgret As Short
        Dim strBuff As String = String.Empty
        Dim sngBuff1, sngBuff2 As Single
        Dim flgSepa As Short

        Dim DataLinePos As Short
        Dim strTmp As String
        Dim flgErr As Short
        Dim sngTmpValue As Single
        Dim sngTmpTc As Single
        Dim DisGasFlow As Single
        Dim sngTmpUnload As Single
        Dim strLimitMsg As String = String.Empty
        Dim sngTmpPc As Single
        Dim sngTmpTe As Single
        Dim sngTmpPe As Single
        Dim sngWk As Single
        Dim sngWk2 As Single
        Dim sngTmpTm As Single
        Dim sngTmpPm As Single
        Dim sngTmpRT As Single
        Dim sngTmpKW As Single


        Dim struRT As String = String.Empty
        Dim struKw As String = String.Empty
        Dim struTm As String = String.Empty
        Dim struPm As String = String.Empty
        Dim struTc As String = String.Empty
        Dim struTe As String = String.Empty
        Dim struPc As String = String.Empty
        Dim struPe As String = String.Empty
        Dim sngTc As Single, sngPc As Single
        Dim sngTe As Single, sngPe As Single
        Dim strTc As String = String.Empty, strPc As String = String.Empty
        Dim strTe As String = String.Empty, strPe As String = String.Empty
        Dim sngRpmL As Single, sngRpmH As Single
        Dim sngTm As Single, sngPm As Single
        Dim intCyl As Short
        Dim strRt As String = String.Empty, strKw As String = String.Empty
        Dim strTm As String = String.Empty, strPm As String = String.Empty
        Dim intRpm As Short, sngOc As Single, sngRpm As Single
        Dim strOc As String = String.Empty, strRpm As String = String.Empty
        Dim sngKwL As Single, sngKwH As Single, sngRT As Single
        'UPGRADE_WARNING:  "intUnload" の既定値が新規に設定されました。 KB:=2952705
        Dim intUnload As Short
        Dim intLoad As Short
        Dim sngTmpH As Single
        Dim sngTmpL As Single
        Dim sngTmpTc2 As Single
        Dim sngTmpPc2 As Single
        Dim sngTe2 As Single
        Dim sngTmpTe2 As Single
        Dim sngTmpPe2 As Single
        Dim strTmp2 As String
        Dim sngTmp4 As Single
        Dim strGmIc As String
        Dim strGmGc As String
        Dim strQvIc As String
        Dim strQvGc As String
        Dim dXOcH As Boolean
        Dim wOcH As Boolean
        Dim dXOcL As Boolean
        Dim wOcL As Boolean
        Dim strWk As String
        Dim sngIcTmp As Single
        Dim sngSCTmp As Single
        Dim tmp As Double


        ' intCount is read only by the valve-menu selection further down.
        intCount = 1

        ' The wait cursor is reset to Default in both the cancelled branch and the completed
        ' branch.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        '関連のコントロールをOFF
        frmResultFalse()

        ' flgSite goes into modRepeatSetting by reference. Afterwards, -1 means the low side is
        ' swept and 1 means the high side is swept, as the Select Case blocks below show. The
        ' loops take their start, step and count values from the variables handed to that call.
        flgSite = -1

        Call modRepeatSetting(cboTc, cboTe, msngTc, msngTe, msngRpmH, flgSite, flgUnload, sngRpmS, sngRpmD, intRpmN, sngTcS, sngTcD, intTcN, sngTeS, sngTeD, intTeN)

        ' A gflgCancel of 0 ends the run without calculating. The result controls stay disabled
        ' because frmResultFalse has already run.
        If gflgCancel = 0 Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Else
            ' The refrigerant and model check is skipped when the protect menu is checked. An
            ' intflgerr of 0 returned by the check stops the run before any point is calculated.
            If mnuProtect.Checked = False Then
                ' flgSite is passed in the intHorL position. Of all the arguments, the check only
                ' writes intflgerr.
                Call mnuCalc_Click_sS_RefModelChk(intRpmCount, intTcCount, intTeCount, intLoadCount, strEntry, intTmp, strRtUnit, strKwUnit, strPmUnit, strTmUnit, strTcUnit, strTeUnit, strPcUnit, strPeUnit, sngRpmS, sngRpmD, intRpmN, sngTcS, sngTcD, intTcN, sngTeS, sngTeD, intTeN, intLoadN, flgSite, flgUnload, intflgerr)
                If intflgerr = 0 Then
                    Exit Sub
                End If
            End If

            ' Unit choices are read once, before the loops start, so every point is formatted with
            ' the same units even if a combo box changes during the run.
            strRtUnit = Trim(cboRT.Text)
            strKwUnit = Trim(cboKW.Text)
            strTmUnit = Trim(cboTm.Text)
            strPmUnit = Trim(cboPm.Text)
            strTeUnit = Trim(cboTe.Text)
            strPeUnit = Trim(cboPe.Text)
            strTcUnit = Trim(cboTc.Text)
            strPcUnit = Trim(cboPc.Text)

            frmOilCoolerSetting()

            _mnuValve_0.Enabled = True
            _mnuValve_1.Enabled = True

            If Mid(gstrEdition, 16, 4) = "Quadenia" Then
                gflgEditionIndi = -1
            Else
                gflgEditionIndi = 0
                ' intCount is always 1 here, so outside the "Quadenia" edition _mnuValve_1 ends up
                ' checked.
                If intCount = 0 Then
                    _mnuValve_0.Checked = True
                ElseIf intCount = 1 Then
                    _mnuValve_1.Checked = True
                End If
            End If

            ' mflgBooster becomes 0 for the HS or HK high-side series, and also when valve menu 1
            ' is checked. Otherwise it stays -1.
            mflgBooster = -1
            If mstrSeriH = "HS" Or mstrSeriH = "HK" Then
                mflgBooster = 0
            ElseIf _mnuValve_1.Checked = True Then
                mflgBooster = 0
            ElseIf _mnuValve_1.Checked = False Then
                mflgBooster = -1
            End If

            ' When unloading applies, load entry 0 returns the number of load steps, and the load
            ' loop then asks for entries 1 to that number. Without unloading, there is exactly one
            ' load pass.
            If flgUnload = -1 Then
                Select Case flgSite
                    Case -1
                        gobjRar4.RcLoadEntry(mstrRef, mstrSeriL, mintCylL, 0, strEntry)
                    Case 1
                        gobjRar4.RcLoadEntry(mstrRef, mstrSeriH, mintCylH, 0, strEntry)
                End Select
                ' Val returns 0 for text that is not numeric, which leaves intLoadN at 0. In that
                ' case the load loop never runs and no rows are stored.
                intLoadN = CShort(Val(strEntry))
            Else
                intLoadN = 1
            End If

            ' Sizes the result arrays for the whole grid. For example, 3 rpm × 4 Tc × 5 Te × 2
            ' loads gives 120. ReDim (120, 52) then allows rows 0 to 120, and rows 1 to 120 are
            ' filled. The product must fit in a Short, or the multiplication raises an overflow.
            intTmp = intRpmN * intTcN * intTeN * intLoadN
            ReDim msngResult(intTmp, 52)
            ' The message array gets the same row count as msngResult, with two columns per row.
            ReDim msngResultmsg(intTmp, 1)

            ' The counter is reset here and increases once per calculated point. The result file
            ' output and the detail load read its final value.
            mintCalcCount = 0

            'RPMのループ(Low or High)
            For intRpmCount = 0 To intRpmN - 1
                Select Case flgSite
                    Case -1
                        ' The rpm for each pass is start + step × index; for example, start 1000
                        ' and step 500 give 2000 at index 2. Str puts a leading space before
                        ' positive numbers in the text box.
                        msngRpmL = sngRpmS + sngRpmD * intRpmCount
                        txtRpmL.Text = Str(msngRpmL)
                    Case 1
                        msngRpmH = sngRpmS + sngRpmD * intRpmCount
                        txtRpmH.Text = Str(msngRpmH)
                End Select

                '凝縮温度のループ
                For intTcCount = 0 To intTcN - 1
                    '計算のポイントセット

                    msngTc = sngTcS + sngTcD * intTcCount
                    'up 2012/03/12
                    msngPc = gobjRefrigerant.Zpres(mstrRef, msngTc)
                    'down 2012/03/12
                    txtTc.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(strTcUnit, msngTc), "Off", strTcUnit)
                    ' Pressure comes from the refrigerant object for the current condensing
                    ' temperature. Both values are shown in the selected units, so the form
                    ' displays the point being calculated.
                    txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPcUnit, msngPc), "Off", strPcUnit)


                    '蒸発温度のループ
                    For intTeCount = 0 To intTeN - 1

                        ' The evaporating temperature follows the same start + step × index rule.
                        ' For example, start -10 and step 5 give 0 at index 2, and its pressure is
                        ' then derived as for Tc.
                        msngTe = sngTeS + sngTeD * intTeCount
                        'up 2012/03/12
                        msngPe = gobjRefrigerant.Zpres(mstrRef, msngTe)
                        'down 2012/03/12
                        txtTe.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(strTeUnit, msngTe), "Off", strTeUnit)
                        txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPeUnit, msngPe), "Off", strPeUnit)

                        '負荷のループ
                        For intLoadCount = 1 To intLoadN

                            ' Each load step asks for entry intLoadCount, and the returned text
                            ' sets both the numeric load field and the combo box for the side
                            ' being swept.
                            Select Case flgSite
                                Case -1
                                    gobjRar4.RcLoadEntry(mstrRef, mstrSeriL, mintCylL, intLoadCount, strEntry)
                                    mintLoadL = Val(strEntry)
                                    cboLoadL.Text = strEntry
                                Case 1
                                    gobjRar4.RcLoadEntry(mstrRef, mstrSeriH, mintCylH, intLoadCount, strEntry)
                                    mintLoadH = Val(strEntry)
                                    cboLoadH.Text = strEntry
                            End Select

                            ' These calls must stay in this order: Inouts is passed to SepaNidan
                            ' between frmReplaceArray and frmReplaceValue, and the result row is
                            ' stored only after frmReplaceValue.
                            Call frmReplaceArray()

                            Call gobjRar1.SepaNidan(Inouts)

                            Call frmReplaceValue()


                            'Count Setting
                            mintCalcCount = mintCalcCount + 1
                            ' The counter is incremented before storing, so the first point goes
                            ' into row 1 and row 0 stays unused.
                            Call frmResultArraySetting(mintCalcCount)

                            'Kw, Rt, Tm Set Data Indication Text
                            lblKwIndiL.Text = gobjRar3.RoundFormat(UNIT.modUnitChngPower_Indi(strKwUnit, msngKwL), "Off", strKwUnit)
                            ' The indicator labels are rewritten on every pass, so after the loops
                            ' they show the last point of the grid.
                            lblKwIndiH.Text = gobjRar3.RoundFormat(UNIT.modUnitChngPower_Indi(strKwUnit, msngKwH), "Off", strKwUnit)
                            lblRTIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Heat(strRtUnit, msngRT), "Off", strRtUnit)
                            lblTmIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(strTmUnit, msngTm), "Off", strTmUnit)
                            lblPmIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPmUnit, msngPm), "Off", strPmUnit)

                            ' The oil cooler label for each side is chosen from that side's DX and
                            ' water flags.
                            lblOcIndiH.Text = modOcTyp(mflgDXOCH, mflgWOCH)
                            lblOcIndiL.Text = modOcTyp(mflgDXOCL, mflgWOCL)

                        Next

                        '****************************************************
                        '負荷、かつ圧縮機のループを抜ける
                        '****************************************************

                    Next
                Next
            Next

            ' Output starts only after every point is stored. The cursor is then reset, and the
            ' detail view is loaded from the finished results.
            Call frmResultFileOut()

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            Call DetailResultLoad(Me)


        End If

    End Sub




    ''' <summary>
    ''' Checks the refrigerant and model on the low side first, and checks the high side only if the
    ''' low side returned a nonzero intflgerr. A final 0 means the check failed, and the message for
    ''' word 254 is shown only when gblnFlgRetrieve is True.
    ''' </summary>
    Public Sub mnuCalc_Click_sS_RefModelChk(ByRef intRpmCount As Short, ByRef intTcCount As Short, ByRef intTeCount As Short, ByRef intLoadCount As Short, ByRef strEntry As String, ByRef intTmp As Short, ByRef strRtUnit As String, ByRef strKwUnit As String, ByRef strPmUnit As String, ByRef strTmUnit As String, ByRef strTcUnit As String, ByRef strTeUnit As String, ByRef strPcUnit As String, ByRef strPeUnit As String, ByRef RpmS As Single, ByRef Rpmd As Single, ByRef RpmN As Short, ByRef TcS As Single, ByRef TcD As Single, ByRef TcN As Short, ByRef TeS As Single, ByRef TeD As Single, ByRef TeN As Short, ByRef LoadN As Short, ByRef intHorL As Short, ByRef flgUnload As Short, ByRef intflgerr As Short)

        'LowSide
        gobjRar4.RcRefModelChk(gintInitFile, mstrRef, mstrSeriL, mintCylL, intflgerr)
        'HighSide
        If intflgerr <> 0 Then
            gobjRar4.RcRefModelChk(gintInitFile, mstrRef, mstrSeriH, mintCylH, intflgerr)
        End If

        If intflgerr = 0 Then
            If gblnFlgRetrieve = True Then
                MsgBox(modWordReading(gstrMainWordFile, 254), MsgBoxStyle.OkOnly, "RECIPW")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Toggles the menu check mark. gflgCalc is set to -1 when checked and 0 when unchecked, and
    ''' mnuCoeff_Click reads this flag to decide whether to recalculate at once.
    ''' </summary>
    Public Sub mnuCbtn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCbtn.Click

        If mnuCbtn.Checked = True Then
            mnuCbtn.Checked = False
            gflgCalc = 0
        Else
            mnuCbtn.Checked = True
            gflgCalc = -1
        End If


    End Sub

    ''' <summary>
    ''' Disables the result display, lets the user set the evaporator and power coefficients, and
    ''' immediately runs cmdCalc if gflgCalc is -1. Otherwise the results stay disabled until the
    ''' next calculation.
    ''' </summary>
    Public Sub mnuCoeff_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCoeff.Click
        'メニューのInputBoxでの係数の設定を行っている

        frmResultFalse()

        Call modCoeffSetting(mnuCoeff, msngEvCoeff, msngKwCoeff)

        If gflgCalc = -1 Then
            cmdCalc_Click(cmdCalc, New System.EventArgs())
        End If


    End Sub

    ''' <summary>
    ''' Creates a new customize dialog each time. Its option flags follow the visibility of the
    ''' OptionB and OptionC menus, and the unit flag is False only when unit menu 2 is checked. The
    ''' style is applied before the dialog is shown, and because ShowDialog is modal, the form is
    ''' refreshed only after the dialog closes.
    ''' </summary>
    Public Sub MnuCustomize_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnucustomize.Click
        Dim k As Short
        Dim FileNo As Short
        Dim po As Short


        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor


        dialogfrmCustomize = New CalroLio.Common.frmCustomize

        'OptionB(レポーティングオプション) 表示の場合
        If mnuOptionB.Visible = True Then dialogfrmCustomize.mblnFlgChkItemB = True Else dialogfrmCustomize.mblnFlgChkItemB = False

        'OptionC(速度制限オプション) 表示の場合
        If mnuOptionC.Visible = True Then dialogfrmCustomize.mblnFlgChkItemC = True Else dialogfrmCustomize.mblnFlgChkItemC = False

        'Unit 設定：日本の場合
        If _mnuUnit_2.Checked = True Then dialogfrmCustomize.mblnFlgChkMnuUnit = False Else dialogfrmCustomize.mblnFlgChkMnuUnit = True

        Call dialogfrmCustomize.SetRecipWCompStyle()

        dialogfrmCustomize.TeType = 2

        dialogfrmCustomize.ShowDialog()
        Me.Refresh()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

End Class
End Namespace
