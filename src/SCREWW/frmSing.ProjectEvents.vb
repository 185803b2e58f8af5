' Handles the project control's load and delete events and copies project and menu state into
' shared globals in basGlobal. Loading a project first closes any open result windows and resets
' their array. It then stores the project parameters in globals, closes this form and opens the
' form chosen by the area string, so the new form reads those globals. frmSingGlobalLoad reads the
' same globals to refill this form from the project file, and deleting the current project clears
' its id so that it is not reloaded. ControlToProject copies menu check marks and pending "Temp"
' values into the globals that the calculations read.
Imports CalroLio.Common.basGlobal

Namespace SCREWW
Partial Friend Class frmSing
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dispatches on six exact area strings. Every branch sets the same five globals, hides and
    ''' closes this form, then creates and shows the target form, which picks up those globals. An
    ''' unmatched area still closes the result windows and clears gblnFlgRetrieve, but it leaves
    ''' this form open and the globals unchanged. A Nothing strArea would throw on Equals.
    ''' </summary>
    Private Sub ctlProject1_LoadProject(ByVal strProjectId As String, ByVal strUserName As String, ByVal strCompany As String, ByVal strProject As String, ByVal strArea As String) Handles ctlProject1.LoadProject

        '2. 作業
        '2.0 Modeling 対応 refrigelation cycle analysis - non
        Dim i As Integer

        'マルチドキュメントインタフェースとしてリザルト画面を複数起動可能にした時 20160612
        basGlobal.MFrmDResultCount = 0
        ' Each non-Nothing result window is closed before the array is replaced, so no open window
        ' is left without a reference in the new array.
        If basGlobal.frmDResultInstance IsNot Nothing Then
            For i = 0 To basGlobal.frmDResultInstance.Length - 1
                If Not basGlobal.frmDResultInstance(i) Is Nothing Then basGlobal.frmDResultInstance(i).Close()
            Next
        End If

        ' With MFrmDResultCount just set to 0, this gives a one-element array (index 0) whose slot
        ' is Nothing.
        ReDim basGlobal.frmDResultInstance(basGlobal.MFrmDResultCount)

        '<< 2016/09/23 標準搭載対応　　レトフィットの導入 >>
        gblnFlgRetrieve = False


        ' String.Equals is an exact, case-sensitive comparison, so the area text must match these
        ' literals character for character.
        If strArea.Equals("スクリュー単段") = True Then

            '2.1 プロジェクト・パラメータを（単段の）フォームパラメータにセットする
            '  2.1.1 プロジェクト・パラメータの取得

            gstrProjectId = strProjectId
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = strArea

            '  2.1.2 フォームパラメータへのセット
            Me.Hide()
            Close()
            ' gintCycle tells the target form which cycle to run: 3 for screw single-stage here, 1
            ' and 2 for the two screw two-stage areas below.
            gintCycle = 3
            frmSing_1 = New frmSing
            frmSing_1.Show()

        ElseIf strArea.Equals("スクリュー単機２段機") = True Then

            '2.1 プロジェクト・パラメータを（単段の）フォームパラメータにセットする
            '  2.1.1 プロジェクト・パラメータの取得

            gstrProjectId = strProjectId
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = strArea

            '  2.1.2 フォームパラメータへのセット
            Me.Hide()
            Close()
            ' The two screw two-stage areas both open frmComp, and only gintCycle (1 here, 2 in
            ' the next branch) tells them apart.
            gintCycle = 1
            frmComp_1 = New frmComp
            frmComp_1.Show()

        ElseIf strArea.Equals("スクリュー組合せ２段機") = True Then

            '2.1 プロジェクト・パラメータを（単段の）フォームパラメータにセットする
            '  2.1.1 プロジェクト・パラメータの取得

            gstrProjectId = strProjectId
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = strArea

            '  2.1.2 フォームパラメータへのセット
            Me.Hide()
            Close()
            gintCycle = 2
            frmComp_1 = New frmComp
            frmComp_1.Show()

        ElseIf strArea.Equals("レシプロ単段") = True Then
            '2.1 プロジェクト・パラメータを（単段の）フォームパラメータにセットする
            '  2.1.1 プロジェクト・パラメータの取得

            gstrProjectId = strProjectId
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = strArea

            '  2.1.2 フォームパラメータへのセット
            Me.Hide()
            Close()
            ' The reciprocating branches leave gintCycle unchanged and store the new form in
            ' RecipW.basGlobal rather than in this namespace's globals.
            RecipW.basGlobal.frmResin_1 = New RecipW.frmResin
            RecipW.basGlobal.frmResin_1.Show()

        ElseIf strArea.Equals("レシプロ単機二段") = True Then
            '2.1 プロジェクト・パラメータを（単段の）フォームパラメータにセットする
            '  2.1.1 プロジェクト・パラメータの取得

            gstrProjectId = strProjectId
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = strArea

            '  2.1.2 フォームパラメータへのセット
            Me.Hide()
            Close()
            RecipW.basGlobal.frmReCom_1 = New RecipW.frmReCom
            RecipW.basGlobal.frmReCom_1.Show()

        ElseIf strArea.Equals("レシプロ組合せ二段") = True Then
            '2.1 プロジェクト・パラメータを（単段の）フォームパラメータにセットする
            '  2.1.1 プロジェクト・パラメータの取得

            gstrProjectId = strProjectId
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = strArea

            '  2.1.2 フォームパラメータへのセット
            Me.Hide()
            Close()
            RecipW.basGlobal.frmReSepa_1 = New RecipW.frmReSepa
            RecipW.basGlobal.frmReSepa_1.Show()

        End If

    End Sub

    ''' <summary>
    ''' Deletes the project file entry through Project.basProjectFile. It clears the current project
    ''' id only when the deleted project is the one currently loaded.
    ''' </summary>
    Private Sub ctlProject1_DeleteProject(ByVal strProjectId As String) Handles ctlProject1.DeleteProject

        '3. 処理

        '3.1 プロジェクトを削除する
        Dim blnRtn As Boolean = False
        blnRtn = Project.basProjectFile.DeleteProject(strProjectId)

        If blnRtn = True Then
            ' After the id is cleared, frmSingGlobalLoad skips loading, because it requires a
            ' non-Nothing gstrProjectId.
            If strProjectId.Equals(gstrProjectId) = True Then
                gstrProjectId = Nothing
            End If
        Else
            '3.2 失敗をリターンする
            Dim nMsg As Short = 11
            ' On failure it shows message number 11 and leaves gstrProjectId untouched.
            Common.basWord.MsgDRAVIDOR(nMsg)
        End If

    End Sub
    ''' <summary>
    ''' Fills this single-stage screw form from the globally selected project. It resets the globals
    ''' first when they belong to a different area.
    ''' </summary>
    Private Sub frmSingGlobalLoad()

        Dim strProject() As String = Nothing
        Dim nMsg As Short

        If gstrArea Is Nothing = False Then
            ' For any other area the project identity falls back to the default user, company and
            ' project, and the area is set to Nothing. The check at the next If then fails, so no
            ' project from another area is loaded into this form.
            If gstrArea.Equals("スクリュー単段") = False Then
                gstrProjectId = Nothing
                gstrUserName = "Default User"
                gstrCompanyName = "Default Company"
                gstrProjectName = "Default Project"
                gstrArea = Nothing
            End If
        End If

        ' Both the id and the area must be set. The plain And evaluates both sides, which is
        ' harmless here because both are only Nothing checks.
        If gstrProjectId Is Nothing = False And gstrArea Is Nothing = False Then

            '5. データの出力

            If gstrArea.Equals("スクリュー単段") = True Then
                '   5.1.1 単段なら

                '   5.1.1.1 プロジェクトの取得
                strProject = Project.basProjectFile.GetProject(gstrProjectId)
                ' If GetProject returns Nothing, message 15 is shown and the form parameters keep
                ' their current values.
                If strProject Is Nothing = True Then
                    '   5.1.1.2 失敗をリターンする
                    nMsg = 15
                    Common.basWord.MsgDRAVIDOR(nMsg)
                Else
                    '   5.1.1.2 フォームパラメータのセット
                    ProjectToScreww(strProject)
                    '   5.1.1.3 作業フォルダの使用（プロジェクトフォルダへ移動してから）なし
                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' Copies menu check marks and the values held in the *Temp globals into the working globals,
    ''' so that pending settings take effect together at this point.
    ''' </summary>
    Private Sub ControlToProject()


        ' The first checked item wins in the order 0, 1, 2. If none is checked, gintSMnuUnit keeps
        ' its previous value.
        If _mnuUnit_0.Checked = True Then
            gintSMnuUnit = 0
        Else
            If _mnuUnit_1.Checked = True Then
                gintSMnuUnit = 1
            Else
                If _mnuUnit_2.Checked = True Then
                    gintSMnuUnit = 2
                End If
            End If
        End If
        gblnFlgMnuBeep = mnuBeep.Checked
        gblnSMnuUSindi = mnuUSIndi.Checked
        gblnMnuInjStop = mnuInjStop.Checked
        ' The same rule applies here: the first checked ktrq item from 0 to 3 sets gintFlgMnuKtrq,
        ' and with none checked the old value stays.
        If _mnuSpecial_ktrq_Pra_0.Checked = True Then
            gintFlgMnuKtrq = 0
        Else
            If _mnuSpecial_ktrq_Pra_1.Checked = True Then
                gintFlgMnuKtrq = 1
            Else
                If _mnuSpecial_ktrq_Pra_2.Checked = True Then
                    gintFlgMnuKtrq = 2
                Else
                    If _mnuSpecial_ktrq_Pra_3.Checked = True Then
                        gintFlgMnuKtrq = 3
                    End If
                End If
            End If
        End If
        ' These values come from the *Temp globals rather than from controls, so they change only
        ' as far as something else has written the Temp copies.
        gintFlgOptPres = gintFlgOptPresTemp
        gdblPres0 = gdblPres0Temp
        gdblPres1 = gdblPres1Temp
        gblnFlgSMnuSL = mnuSL.Checked
        gblnFlgSMnuRef = mnuRef.Checked
        gblnFlgSMnuRefprop = mnuRefprop.Checked
        gblnFlgMnuOldR134a = mnuSpecial_OldR134a.Checked
        gintFlgOptSh = gintFlgOptShTemp
        gdblTxtSh = gdblTxtShTemp
        gdblFlgTxtDrPd = gdblFlgTxtDrPdTemp
        gdblFlgTxtDrPs = gdblFlgTxtDrPsTemp
        gblnFlgMnuPro = mnuPro.Checked
        gblnFlgMnuProO = mnuProO.Checked
        ' The oil supply options are stored as independent booleans, with a third one at
        ' _mnuSpecialB_Oilsup_2 further down. The code does not enforce that only one is set.
        gblnFlgOilsup0 = _mnuSpecialB_Oilsup_0.Checked
        gblnFlgOilsup1 = _mnuSpecialB_Oilsup_1.Checked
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
        gintOptOilCooler = gintFlgoptOilCoolerTemp                       'OilCooler採用台数（0:非採用 1:採用 2:Aquamizer）
        gblnchkAquamizerWithWater = gblnchkAquamizerWithWaterTemp        'With Water Aquamizer（冷却水利用）
        gdblTxtShh = gdblTxtShhTemp                                      'SuperHeat実測値
        gdblTxtToil = gdblTxtToilTemp                                    'Oil Set Temp.
        gdblTxtPoil = gdblTxtPoilTemp                                    'Oil Pressure
        gdblTxtdPoil = gdblTxtdPoilTemp                                  'Oil Pump Pressure
        gblnChkOil0 = gblnChkOil0Temp                                    'amizer出口Tempリセット
        gblnChkOil1 = gblnChkOil1Temp                                    'Oil Cooler Inlet Stream = same vapor stream
        gdblTxtProp0 = gdblTxtProp0Temp                                  'amizer with Water Propylene Glycol Water Mixture
        gdblTxtProp1 = gdblTxtProp1Temp                                  'amizer with Water Propylene Glycol Water Mixture
        gintOptKeisiki = gintOptKeisikiTemp                              'フロート方式（0:Allcomp 1:Submodel）
        gintOptMotor = gintOptMotorTemp                                  'モータ規定方法（0:かけ算 1:Bkwが先に必要）
        gintOptJacke = gintOptJackeTemp                                  'Jacket採否（0:採用 1:非採用）
        ' The remaining assignments copy the frequency option and the "frm" and factor flags from
        ' their Temp copies one to one.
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

    ''' <summary>
    ''' The empty handlers from here on do nothing when their events fire.
    ''' </summary>
    Private Sub ctlProject1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctlProject1.Load

    End Sub

    Private Sub tvwModel_OLEDragOver(ByVal sender As Object, ByVal e As AxComctlLib.ITreeViewEvents_OLEDragOverEvent)


    End Sub

    Private Sub _mnuSpecial_Rotorcut_Pra_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _mnuSpecial_Rotorcut_Pra_2.Click

    End Sub


    Private Sub mnuSpecial_ktrq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSpecial_ktrq.Click

    End Sub

    Private Sub ilsModel_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ilsModel.Enter

    End Sub

    Private Sub SpecialXXXToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub imgWarningF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgWarningF.Click

    End Sub

    Private Sub lblRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtWarning_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWarning.TextChanged

    End Sub
End Class
End Namespace
