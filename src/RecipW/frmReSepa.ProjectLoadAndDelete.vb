' Holds the project-list handlers of the two-stage combination reciprocating form and the code
' that moves data between its controls and the shared project globals. Loading a project closes
' every open result form. It then copies the project's identity into the Common fields and
' replaces this form with the form for that project's area. Deleting a project removes its file
' and clears the current id when it matches. frmReSepaMsngLoad fills the combo boxes from a stored
' project only when the current area is this form's own. ControlToProject copies menu checks, text
' colours and pending Temp values into global flags.
Option Strict Off
Option Explicit On

Imports CalroLio.Common
Imports CalroLio.Project
Imports CalroLio.SCREWW


Namespace RecipW
Partial Friend Class frmReSepa
    Inherits System.Windows.Forms.Form

    '---[レシプロ組合せ二段]------------------------------------------------------------------

    '---[イベントプロシージャ]----------------------------------------------------------------
    Private Sub ctlProject1_LoadProject(ByVal strProjectId As String, ByVal strUserName As String, ByVal strCompany As String, ByVal strProject As String, ByVal strArea As String) Handles CtlProject1.LoadProject

        'プロジェクト―覧フォーム＿片付き　2005/12/28-------------------------------------'
        MFrmDResultCount = 0
        ' Every open result window is closed before the project changes. The counter was just set
        ' to 0, so the ReDim below leaves an array with a single empty slot at index 0.
        Dim intFrmDResult As Integer 'frmDResult配列変数
        If Not (frmDResultInstance Is Nothing) Then
            For intFrmDResult = 0 To frmDResultInstance.Length - 1
                If Not frmDResultInstance(intFrmDResult) Is Nothing Then frmDResultInstance(intFrmDResult).Close()
            Next
        End If
        ' ReDim without Preserve drops the old references, so closed forms are no longer held in
        ' the array.
        ReDim frmDResultInstance(MFrmDResultCount)

        'プロジェクト呼び出し関連修正　2006/1/12-------------'
        Common.gblnFlgRetrieve = False   'プロジェクト呼び出しフラグ初期化。2006/1/12------------'
        ' Each branch matches the area name exactly with Equals. An area matching none of the six
        ' names changes nothing else, so this form stays open and the result forms stay closed.
        If strArea.Equals("スクリュー単段") = True Then

            ' The shared project fields are set before the next form is constructed, so they
            ' already hold the chosen project when that form is created.
            Common.gstrProjectId = strProjectId
            Common.gstrUserName = strUserName
            Common.gstrCompanyName = strCompany
            Common.gstrProjectName = strProject
            Common.gstrArea = strArea
            ' This form is hidden and closed before its replacement is shown, so two input forms
            ' are not on screen together.
            Hide()
            Me.Close()

            ' gintCycle is 3 for the single-stage screw, 1 for the single-unit two-stage screw and
            ' 2 for the combination screw. The three reciprocating branches leave it unchanged.
            gintCycle = 3
            frmSing_1 = New frmSing
            frmSing_1.Show()


        ElseIf strArea.Equals("スクリュー単機２段機") = True Then

            Common.gstrProjectId = strProjectId
            Common.gstrUserName = strUserName
            Common.gstrCompanyName = strCompany
            Common.gstrProjectName = strProject
            Common.gstrArea = strArea
            Hide()
            Me.Close()

            gintCycle = 1
            frmComp_1 = New frmComp
            frmComp_1.Show()


        ElseIf strArea.Equals("スクリュー組合せ２段機") = True Then

            Common.gstrProjectId = strProjectId
            Common.gstrUserName = strUserName
            Common.gstrCompanyName = strCompany
            Common.gstrProjectName = strProject
            Common.gstrArea = strArea
            Hide()
            Me.Close()

            gintCycle = 2
            frmComp_1 = New frmComp
            frmComp_1.Show()


        ElseIf strArea.Equals("レシプロ単段") = True Then

            Common.gstrProjectId = strProjectId
            Common.gstrUserName = strUserName
            Common.gstrCompanyName = strCompany
            Common.gstrProjectName = strProject
            Common.gstrArea = strArea
            Hide()
            Me.Close()

            frmResin_1 = New frmResin
            frmResin_1.Show()


        ElseIf strArea.Equals("レシプロ単機二段") = True Then

            Common.gstrProjectId = strProjectId
            Common.gstrUserName = strUserName
            Common.gstrCompanyName = strCompany
            Common.gstrProjectName = strProject
            Common.gstrArea = strArea
            Hide()
            Me.Close()

            frmReCom_1 = New frmReCom
            frmReCom_1.Show()


        ElseIf strArea.Equals("レシプロ組合せ二段") = True Then

            Common.gstrProjectId = strProjectId
            Common.gstrUserName = strUserName
            Common.gstrCompanyName = strCompany
            Common.gstrProjectName = strProject
            Common.gstrArea = strArea
            Hide()
            Me.Close()

            ' Reloading a project of this same area closes the current instance and opens a new
            ' one of this class.
            frmReSepa_1 = New frmReSepa
            frmReSepa_1.Show()


        End If
        '-------------------------------------------------------------'
    End Sub

    ''' <summary>
    ''' Handles deletion requested from the project list control.
    ''' </summary>
    Private Sub ctlProject1_DeleteProject(ByVal strProjectId As String) Handles CtlProject1.DeleteProject

        ' The current project id is cleared only after a successful delete, and only when the
        ' deleted id is the loaded one. Other projects leave the session untouched.
        If basProjectFile.DeleteProject(strProjectId) = True Then
            If strProjectId = Common.gstrProjectId Then
                Common.gstrProjectId = Nothing
            End If
        Else
            ' A failed delete shows message 11 and leaves all globals as they were.
            Common.MsgDRAVIDOR(11)
        End If
    End Sub

    ''' <summary>
    ''' Sets up the form from the project already chosen in Common when the form starts.
    ''' </summary>
    Private Sub frmReSepaMsngLoad()
        'レシプロ組合せ二段(frmReSepaMsngLoad)----------------------------------------------------------------*

        Dim vntProject() As String
        vntProject = Nothing

        '20140212 標準プロジェクトロード条件の追加(frmReSepaMsngLoad)

        If Common.gstrArea IsNot Nothing Then
            ' A project from another area is replaced by the default user, company and project,
            ' with id and area cleared. When the area is already Nothing, the existing values are
            ' kept.
            If Common.gstrArea.Equals("レシプロ組合せ二段") = False Then
                Common.gstrProjectId = Nothing                        '20140208 プロジェクトＩＤをクリア
                Common.gstrUserName = "Default User"
                Common.gstrCompanyName = "Default Company"
                Common.gstrProjectName = "Default Project"
                Common.gstrArea = Nothing
            End If
        End If
        'プロジェクトがセットされている場合、(frmReSepaMsngLoad)----------------------------------------------*
        If (Common.gstrProjectId IsNot Nothing) And (Common.gstrArea = "レシプロ組合せ二段") Then
            'プロジェクトテーブルを参照し、プロジェクトに保存されている(frmReSepaMsngLoad)------------------*
            'レシプロ組合せ二段の入力条件を取得する                        (frmReSepaMsngLoad)------------------*
            'ともに、初期値をセットする                                    (frmReSepaMsngLoad)------------------*
            vntProject = basProjectFile.GetProject(Common.gstrProjectId)
            ' A stored project that cannot be read shows message 15, and the combo boxes keep
            ' their current text.
            If (vntProject Is Nothing) Then
                Common.MsgDRAVIDOR(15)
            Else
                ' This call runs before the combo boxes are set from the m-prefixed fields, and
                ' the code relies on that order.
                Call ProjectToRecipw(vntProject)

                'レシプロ組合せ二段の初期設定を
                cboRef.Text = mstrRef
                cboSeriH.Text = mstrSeriH
                cboSeriL.Text = mstrSeriL
                ' The integer fields are shown as text with CStr; for example, mintCylH of 4 puts
                ' "4" in the box.
                cboCylH.Text = CStr(mintCylH)
                cboCylL.Text = CStr(mintCylL)
                cboLoadH.Text = CStr(mintLoadH)
                cboLoadL.Text = CStr(mintLoadL)
            End If
        End If
    End Sub

    '-----------------------------------------------------
    '   機能  : プロジェクトに現在の入力情報を格納するサブルーチン
    '   返り値: なし
    '   機能説明: な し
    '   備  考: frmReSepa.frmのframmsngに記述されている処理をまとめた
    '-----------------------------------------------------
    Private Sub ControlToProject()

        '
        '---データＯｕｔの詳細設定関連------------------------'
        gblnFlgMnuDropPress = mnuDropPress.Checked
        gblnFlgMnuGasCooler = mnuGasCooler.Checked
        gblnFlgMnuRTh = mnuRTh.Checked
        gblnFlgMnuJHRf = mnuJHRf.Checked
        ' Values ending in Temp hold settings picked elsewhere, and copying them here makes them
        ' the current flags.
        gintFlgOptType = gintFlgOptTypeTemp             'データＯｕｔフォルダーフラグ。2006/3/6
        gstrFlgFlyWheel = gstrFlgFlyWheelTemp
        gsngFlgTxtTtlDeg = gsngFlgTxtTtlDegTemp
        gintFlgSclShPc = gintFlgSclShPcTemp
        gblnFlgMnuDetail = gblnFlgMnuDetailTemp
        '------------------------------------------------------------'
        gblnFlgMnuProtect = mnuProtect.Checked
        gblnFlgMnuEv = mnuEv.Checked
        gblnFlgMnuCoeff = mnuCoeff.Checked
        gstrFlgTxtEvF = gstrFlgTxtEvFTemp               '2007/9/7 変更
        gstrTxtBKWF = gstrTxtBKWFTemp                   '2008/1/25 追加
        gblnFlgMnuOldSeries = mnuOldSeries.Checked


        ' Only the two valve items are tested. If neither is checked, gintFlgMnuValve keeps its
        ' earlier value.
        If _mnuValve_0.Checked = True Then
            gintFlgMnuValve = 0
        ElseIf _mnuValve_1.Checked = True Then
            gintFlgMnuValve = 1
        End If

        ' The checked item's index, 0 to 4, is stored. If none is checked, the previous value stays.
        If _mnuPerformance_0.Checked = True Then
            gintFlgMnuPerformance = 0
        ElseIf _mnuPerformance_1.Checked = True Then
            gintFlgMnuPerformance = 1
        ElseIf _mnuPerformance_2.Checked = True Then
            gintFlgMnuPerformance = 2
        ElseIf _mnuPerformance_3.Checked = True Then
            gintFlgMnuPerformance = 3
        ElseIf _mnuPerformance_4.Checked = True Then
            gintFlgMnuPerformance = 4
        End If

        gblnFlgMnuEdition = mnuEdition.Checked
        gblnFlgMnuCbtn = mnuCbtn.Checked

        ' Same rule as for performance: the index 0 to 2 of the checked oil cooler item is stored,
        ' and otherwise the previous value remains.
        If _mnuOilCoolerType_0.Checked = True Then
            gintFlgMnuOilCoolerType = 0
        ElseIf _mnuOilCoolerType_1.Checked = True Then
            gintFlgMnuOilCoolerType = 1
        ElseIf _mnuOilCoolerType_2.Checked = True Then
            gintFlgMnuOilCoolerType = 2
        End If


        '------------------------------------------------------------'
        gblnFlgOptiPd = gblnFlgOptiPdTemp                           '未使用とのこと。20071108
        ' Another set of pending Temp values is committed to the globals the same way as above.
        gstrTxtTpinch = gstrTxtTpinchTemp                           'インタークーラー関連修正 20071204
        gstrTxtTapro = gstrTxtTaproTemp
        gstrTxtTWaterIn = gstrTxtTWaterInTemp                       '未使用とのこと。20071108
        gstrTWaterOut = gstrTWaterOutTemp                           '未使用とのこと。20071108

        '外部フォームの関数呼び出しをやめ、データのみをやり取りするよう変更。20071204
        If _mnuUnit_0.Checked = True Then
            ' The checked unit item gives 0, 1 or 2. With none checked, gintRMnuUnit is left as it
            ' was.
            gintRMnuUnit = 0
        ElseIf _mnuUnit_1.Checked = True Then
            gintRMnuUnit = 1
        ElseIf _mnuUnit_2.Checked = True Then
            gintRMnuUnit = 2
        End If                                                       'ここから、ここまで。20071204
        gblnRMnuUSindi = mnuUSIndi.Checked
        gblnFlgRMnuSL = mnuSideLoad.Checked
        gblnFlgRMnuIntCooler = mnuIntCooler.Checked
        gblnFlgRMnuRef = mnuRef.Checked
        gblnFlgRMnuRefprop = mnuRefprop.Checked
        gblnFlgRMnuRefpropB = mnuRefpropB.Checked
        gblnfrmGD2 = gblnfrmGD2Temp                                     'フォームフラグの変更　20071126
        gblnfrmGusCooler = gblnfrmGusCoolerTemp
        gblnfrmOptionFactor = gblnfrmOptionFactorTemp
        gblnfrmRstrq = gblnfrmRstrqTemp
        gblnfrmShSetting = gblnfrmShSettingTemp

        '---メニューを更新
        gblnFlgmnuSh = mnuSh.Checked
        ' The colour is stored by name, for example "Red" for a known colour, so a text box colour
        ' can later be kept as a string.
        gstrFlgColorTxtPc = txtPc.ForeColor.Name        '文字色を保存　2006/01/27
        gstrFlgColorTxtSc = txtSc.ForeColor.Name
        gstrFlgColorTxtTc = txtTc.ForeColor.Name
        gstrFlgColorTxtShm = txtShm.ForeColor.Name
        gstrFlgColorTxtSh = txtSh.ForeColor.Name
        gstrFlgColorTxtTe = txtTe.ForeColor.Name
        gstrFlgColorTxtPe = txtPe.ForeColor.Name
        gstrFlgColorTxtScm = txtScm.ForeColor.Name

    End Sub

    ''' <summary>
    ''' The click is handled but no code runs, so choosing this item has no effect from here.
    ''' </summary>
    Private Sub mnuVSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSetting.Click

    End Sub

    Private Sub lblOc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOc.Click

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
End Namespace
