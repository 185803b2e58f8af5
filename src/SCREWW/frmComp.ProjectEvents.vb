' Switches the refrigerant list between two property sources, and saves, updates, loads and
' deletes stored projects for the compressor form by moving settings between menu controls, global
' variables and project records. Before saving or updating, ControlToProject commits menu checks
' and pending "Temp" globals into their working globals, and ScrewwToProject then fills the
' control array that is stored under an area label picked from gintCycle. Loading closes every
' result window and this form, sets the project globals (and gintCycle for the screw areas), and
' opens the form that matches the stored area. frmCompGlobalLoad reads a record back only when
' gstrArea agrees with gintCycle, and otherwise resets the project globals to defaults.
Option Strict Off
Option Explicit On

Imports ATLRefcat913
Imports CalroLio.Project
Imports CalroLio.Common
Imports CalroLio.Common.basGlobal
Imports CalroLio.Common.basDB
Imports CalroLio.Common.basMain
Imports CalroLio.Common.basComputing
Imports CalroLio.Common.basWord
Imports CalroLio.Common.basSpecification
Imports CalroLio.Common.basCloseFunctions
Imports CalroLio.Common.basDelegation
Imports CalroLio.Common.basMathFunctions
Namespace SCREWW
Partial Friend Class frmComp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The branch is chosen by the Checked state before the click and then flips it, so a click on
    ''' an unchecked item fills cboRef from ZList_Refprop and a click on a checked item fills it
    ''' from ZList. mblnFlgCLoad stays True while cboRef is cleared and refilled, and is set back to
    ''' False before frmCompMainComputing runs.
    ''' </summary>
    Public Sub mnuRefpropB_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRefpropB.Click

        Dim strRecord() As String
        Dim strBuffer As String
        Dim i As Integer

        Dim rc As ATLRefcat

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        mblnFlgCLoad = True
        If mnuRefpropB.Checked = False Then
            mnuRefpropB.Checked = True
            If gblnFlgRefRef = True Then gblnFlgRefRef = False

            gstrRef = InitializeRef()
            cboRef.Items.Clear()
            ' The list comes back as one tab-separated string, and empty pieces are skipped. For
            ' example "A<tab>B<tab>" splits into {"A","B",""}, so two items are added.
            strBuffer = gobjRefrigerant.ZList_Refprop()
            strRecord = strBuffer.Split(ControlChars.Tab)
            For i = 0 To strRecord.Length - 1
                If strRecord(i) = String.Empty Then Continue For
                cboRef.Items.Add(strRecord(i))
            Next

            ' SelectedIndex is set only when the list has items. GetComboBoxListIndex maps the
            ' name returned by InitializeRef to its position in the refilled list.
            If cboRef.Items.Count > 0 Then
                cboRef.SelectedIndex = GetComboBoxListIndex(InitializeRef(), enmRef)
            End If
            ' Both oil values are set to -1 before InitializePropOil runs with the newly chosen
            ' gstrRef, so no value from the previous refrigerant is passed in.
            gdblSHoil = -1
            gdblDoil = -1
            basSpecification.InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, gdblSHoil, gdblDoil)


            MsgNote(32)
        ElseIf mnuRefpropB.Checked = True Then
            If gblnFlgRefRef = True Then gblnFlgRefRef = False

            mnuRefpropB.Checked = False

            gstrRef = InitializeRef()

            cboRef.Items.Clear()

            rc = gobjRefrigerant
            strBuffer = gobjRefrigerant.ZList()
            strRecord = strBuffer.Split(ControlChars.Tab)
            For i = 0 To strRecord.Length - 1
                If strRecord(i) = String.Empty Then Continue For
                cboRef.Items.Add(strRecord(i))

            Next
            cboRef.SelectedIndex = GetComboBoxListIndex(InitializeRef(), enmRef)
            rc = Nothing
            cboRef.BackColor = Color.Cyan

            gdblSHoil = -1
            gdblDoil = -1
            basSpecification.InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, gdblSHoil, gdblDoil)


        End If
        mblnFlgCLoad = False
        Me.Refresh()
        frmCompMainComputing()
        ' gintRefpropFlg is set after frmCompMainComputing, so that computation still sees the
        ' previous value. A checked item gives 3 and an unchecked item gives 2.
        If mnuRefpropB.Checked = True Then
            gintRefpropFlg = 3
        ElseIf mnuRefpropB.Checked = False Then
            gintRefpropFlg = 2
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub frmComp_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Init runs each time the form becomes visible, not only on its first Show.
        If Me.Visible = True Then Init()
    End Sub

    Private Sub ctlProject1_SaveProject(ByVal strUserName As String, ByVal strCompany As String, ByVal strProject As String) Handles CtlProject1.SaveProject

        Dim strControls() As String = Nothing
        Dim blnRet As Boolean = False

        Dim strProjectId As String

        ' Format "N" gives 32 hex digits with no hyphens, and they are upper-cased here. The new
        ' id becomes gstrProjectId only if CreateProject succeeds.
        strProjectId = Guid.NewGuid.ToString("N").ToUpper
        ' ControlToProject must run first, because it commits the menu and Temp values into the
        ' globals that ScrewwToProject then collects into strControls.
        ControlToProject()
        ScrewwToProject(strControls)
        ' gintCycle 1 stores the single-unit area label, and any other value stores the combined
        ' label. The caption Select Case below covers only 1 and 2, so any other value leaves the
        ' title as it was.
        If gintCycle = 1 Then
            blnRet = CreateProject(strProjectId, strUserName, strCompany, strProject, "スクリュー単機２段機", strControls)
        Else
            blnRet = CreateProject(strProjectId, strUserName, strCompany, strProject, "スクリュー組合せ２段機", strControls)
        End If

        If blnRet = True Then
            gstrProjectId = strProjectId
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            If gintCycle = 1 Then
                gstrArea = "スクリュー単機２段機"
            Else
                gstrArea = "スクリュー組合せ２段機"
            End If
            Select Case gintCycle
                Case 1
                    Me.Text = WordCaption(88) & " - Project:" & gstrProjectName
                Case 2
                    Me.Text = WordCaption(89) & " - Project:" & gstrProjectName
            End Select

        Else
            ' When the call fails, no project global is changed.
            MsgDRAVIDOR(13)
        End If

    End Sub

    ''' <summary>
    ''' The update keeps the current gstrProjectId and only replaces the names, area and stored
    ''' controls, following the same commit order as the save.
    ''' </summary>
    Private Sub ctlProject1_UpdateProject(ByVal strUserName As String, ByVal strCompany As String, ByVal strProject As String) Handles CtlProject1.UpdateProject

        Dim strControls() As String = Nothing
        Dim blnRet As Boolean = False
        ControlToProject()
        ScrewwToProject(strControls)
        If gintCycle = 1 Then
            blnRet = UpdateProject(gstrProjectId, strUserName, strCompany, strProject, "スクリュー単機２段機", strControls)
        Else
            blnRet = UpdateProject(gstrProjectId, strUserName, strCompany, strProject, "スクリュー組合せ２段機", strControls)
        End If

        If blnRet = True Then
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            If gintCycle = 1 Then
                gstrArea = "スクリュー単機２段機"
            Else
                gstrArea = "スクリュー組合せ２段機"
            End If
            Select Case gintCycle
                Case 1
                    Me.Text = WordCaption(88) & " - Project:" & gstrProjectName
                Case 2
                    Me.Text = WordCaption(89) & " - Project:" & gstrProjectName
            End Select
        Else
            MsgDRAVIDOR(14)
        End If

    End Sub

    ''' <summary>
    ''' Every open result form is closed, and the result array is shrunk before the dispatch on the
    ''' stored area. Each known area copies the five arguments into the globals, hides and closes
    ''' this form, and shows a new form of the matching kind. An unknown area changes nothing beyond
    ''' the result windows and gblnFlgRetrieve.
    ''' </summary>
    Private Sub ctlProject1_LoadProject(ByVal strProjectId As String, ByVal strUserName As String, ByVal strCompany As String, ByVal strProject As String, ByVal strArea As String) Handles CtlProject1.LoadProject
        Dim i As Integer
        MFrmDResultCount = 0
        If frmDResultInstance IsNot Nothing Then
            For i = 0 To frmDResultInstance.Length - 1
                If Not frmDResultInstance(i) Is Nothing Then
                    frmDResultInstance(i).Close()
                End If
            Next i
        End If

        ' With MFrmDResultCount at 0, this leaves an array of one empty element at index 0.
        ReDim frmDResultInstance(MFrmDResultCount)

        gblnFlgRetrieve = False

        If strArea.Equals("スクリュー単段") Then
            gstrProjectId = strProjectId
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = strArea
            Me.Hide()
            Me.Close()

            ' gintCycle is set before the new form is built, so that form's initialization sees
            ' the new cycle (3 here, 1 and 2 in the next two branches). The reciprocating branches
            ' leave gintCycle unchanged.
            gintCycle = 3

            frmSing_1 = New frmSing
            frmSing_1.Show()
        ElseIf strArea.Equals("スクリュー単機２段機") Then
            gstrProjectId = strProjectId
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = strArea

            Me.Hide()
            Me.Close()

            gintCycle = 1

            frmComp_1 = New frmComp()
            frmComp_1.Show()

        ElseIf strArea.Equals("スクリュー組合せ２段機") Then
            gstrProjectId = strProjectId
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = strArea

            Me.Hide()
            Me.Close()

            gintCycle = 2

            frmComp_1 = New frmComp()
            frmComp_1.Show()
        ElseIf strArea.Equals("レシプロ単段") Then
            gstrProjectId = strProjectId
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = strArea

            Me.Hide()
            Me.Close()

            RecipW.basGlobal.frmResin_1 = New RecipW.frmResin
            RecipW.basGlobal.frmResin_1.Show()
        ElseIf strArea.Equals("レシプロ単機二段") Then
            gstrProjectId = strProjectId
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = strArea

            Me.Hide()
            Me.Close()

            RecipW.basGlobal.frmReCom_1 = New RecipW.frmReCom
            RecipW.basGlobal.frmReCom_1.Show()
        ElseIf strArea.Equals("レシプロ組合せ二段") Then
            gstrProjectId = strProjectId
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = strArea

            Me.Hide()
            Me.Close()

            RecipW.basGlobal.frmReSepa_1 = New RecipW.frmReSepa
            RecipW.basGlobal.frmReSepa_1.Show()
        End If

    End Sub

    ''' <summary>
    ''' gstrProjectId is cleared only when the deleted record is the one this form currently holds.
    ''' Deleting any other project leaves the current one in place.
    ''' </summary>
    Private Sub ctlProject1_DeleteProject(ByVal strProjectId As String) Handles CtlProject1.DeleteProject
        Dim blnRet As Boolean = False
        blnRet = DeleteProject(strProjectId)
        If blnRet = True Then
            If strProjectId.Equals(gstrProjectId) = True Then
                gstrProjectId = Nothing
            End If
        Else
            MsgDRAVIDOR(11)
        End If
    End Sub

    ''' <summary>
    ''' The first block drops a project whose area does not belong to the current cycle. For
    ''' example, the combined label with gintCycle = 1 resets the names to the defaults and gstrArea
    ''' to Nothing, so the second block is skipped. A gstrArea of Nothing skips both blocks.
    ''' </summary>
    Private Sub frmCompGlobalLoad()

        Dim strControls() As String = Nothing


        If gstrArea IsNot Nothing Then

            If gstrArea.Equals("スクリュー単機２段機") = False And gintCycle = 1 Then
                gstrProjectId = Nothing
                gstrUserName = "Default User"
                gstrCompanyName = "Default Company"
                gstrProjectName = "Default Project"
                gstrArea = Nothing
            ElseIf gstrArea.Equals("スクリュー組合せ２段機") = False And gintCycle = 2 Then
                gstrProjectId = Nothing
                gstrUserName = "Default User"
                gstrCompanyName = "Default Company"
                gstrProjectName = "Default Project"
                gstrArea = Nothing
            End If
        End If

        If gstrProjectId IsNot Nothing And gstrArea IsNot Nothing Then
            ' The second check repeats the area and cycle match because the first block only
            ' clears values. It does not ensure a match when gintCycle is neither 1 nor 2.
            If (gstrArea.Equals("スクリュー単機２段機") = True And gintCycle = 1) Or (gstrArea.Equals("スクリュー組合せ２段機") = True And gintCycle = 2) Then
                strControls = GetProject(gstrProjectId)
                ' When no record comes back, the message is shown and the controls keep their
                ' current values.
                If strControls Is Nothing Then
                    MsgDRAVIDOR(15)
                    Exit Sub
                End If
                ProjectToScreww(strControls)
            End If
        End If
    End Sub
    ''' <summary>
    ''' For each group of mutually exclusive menu items, the first checked item sets the global. If
    ''' none is checked, the previous global value is kept. Each value ending in Temp is copied into
    ''' its working counterpart.
    ''' </summary>
    Private Sub ControlToProject()
        If _mnuUnit_0.Checked = True Then
            gintSMnuUnit = 0
        ElseIf _mnuUnit_1.Checked = True Then
            gintSMnuUnit = 1
        ElseIf _mnuUnit_2.Checked = True Then
            gintSMnuUnit = 2
        End If
        gblnFlgMnuBeep = mnuBeep.Checked
        gblnSMnuUSindi = mnuUSIndi.Checked
        gblnMnuInjStop = mnuInjStop.Checked
        gblnMnuInjStopL = mnuInjStopL.Checked
        If _mnuSpecial_ktrq_Pra_0.Checked = True Then
            gintFlgMnuKtrq = 0
        ElseIf _mnuSpecial_ktrq_Pra_1.Checked = True Then
            gintFlgMnuKtrq = 1
        ElseIf _mnuSpecial_ktrq_Pra_2.Checked = True Then
            gintFlgMnuKtrq = 2
        ElseIf _mnuSpecial_ktrq_Pra_3.Checked = True Then
            gintFlgMnuKtrq = 3
        End If
        gintFlgOptPres = gintFlgOptPresTemp
        gdblPres0 = gdblPres0Temp
        gdblPres1 = gdblPres1Temp
        gblnFlgSMnuSL = mnuSL.Checked
        gblnFlgSMnuIntCooler = mnuLsc.Checked
        gblnFlgSMnuRef = mnuRef.Checked
        gblnFlgSMnuRefprop = mnuRefprop.Checked
        gblnFlgMnuOldR134a = mnuSpecial_OldR134a.Checked
        gblnFlgMnuOldR404 = mnuSpecial_OldR404AR507A.Checked
        gintFlgOptSh = gintFlgOptShTemp
        gdblTxtSh = gdblTxtShTemp
        gdblFlgTxtDrPd = gdblFlgTxtDrPdTemp
        gdblFlgTxtDrPs = gdblFlgTxtDrPsTemp

        gblnFlgMnuPro = mnuPro.Checked
        gblnFlgMnuProO = mnuProO.Checked
        gblnFlgOilsup0 = _mnuSpecialB_Oilsup_0.Checked
        gblnFlgOilsup1 = _mnuSpecialB_Oilsup_1.Checked
        ' Unlike the other groups, gintFlgMnuENA is always reset to 0 first, so it ends up 1 only
        ' when _mnuENA_1 is checked.
        gintFlgMnuENA = 0
        If _mnuENA_1.Checked = True Then gintFlgMnuENA = 1
        gblnFlgMnuEv = mnuEv.Checked
        gblnFlgMnuSEad = mnuSEad.Checked
        gblnFlgMnuSEis = mnuSEis.Checked
        gblnFlgSMnuRefpropB = mnuRefpropB.Checked
        gblnFlgMnuJKport = mnuJKport.Checked
        gdblTxtEvFH = gdblTxtEvFHTemp
        gdblTxtBKWFH = gdblTxtBKWFHTemp
        gdblOilFactor0 = gdblOilFactor0Temp
        gdblOilFactor1 = gdblOilFactor1Temp
        gdblTxtEvFL = gdblTxtEvFLTemp
        gdblTxtBKWFL = gdblTxtBKWFLTemp
        gdblOilFactor2 = gdblOilFactor2Temp
        gdblOilFactor3 = gdblOilFactor3Temp
        gblnFlgMnuOilsup = _mnuSpecialB_Oilsup_2.Checked
        gblnFlgMnuKeisuu = mnuKeisuu.Checked
        gintOptOilCooler = gintFlgoptOilCoolerTemp

        gblnchkAquamizerWithWater = gblnchkAquamizerWithWaterTemp


        gdblTxtShh = gdblTxtShhTemp

        gdblTxtToil = gdblTxtToilTemp
        gdblTxtPoil = gdblTxtPoilTemp

        gdblTxtdPoil = gdblTxtdPoilTemp
        gblnChkOil0 = gblnChkOil0Temp
        gblnChkOil1 = gblnChkOil1Temp
        gdblTxtProp0 = gdblTxtProp0Temp
        gdblTxtProp1 = gdblTxtProp1Temp
        gintOptKeisiki = gintOptKeisikiTemp
        gintOptMotor = gintOptMotorTemp
        gintOptJacke = gintOptJackeTemp
        gintOptFrequency = gintOptFrequencyTemp
        gblnfrmDropPress = gblnfrmDropPressTemp
        gblnfrmKtrq = gblnfrmKtrqTemp
        gblnfrmMHSini = gblnfrmMHSiniTemp
        gblnfrmOil = gblnfrmOilTemp
        gblnfrmOilCooler = gblnfrmOilCoolerTemp
        gblnfrmOptionFactor = gblnfrmOptionFactorTemp
        gblnfrmSuperHeat = gblnfrmSuperHeatTemp
        gblnChkFactor = gblnChkFactorTemp
    End Sub


    Private Sub imgWarningF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgWarningF.Click

    End Sub

    Private Sub lblModelIndiH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblModelIndiH.Click

    End Sub

    Private Sub _lblpm_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _lblpm_1.Click

    End Sub

    Private Sub chkOilSeparator_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOilSeparator.CheckedChanged

    End Sub

    Private Sub lblModelIndiL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblModelIndiL.Click

    End Sub

End Class
End Namespace
