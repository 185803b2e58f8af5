' Handles the project menu events for the single-stage reciprocating screen (レシプロ単段) and restores
' or shows a stored project's values on this form. Save and update first copy the screen into
' module fields with ControlToProject, then pack them into a string array with RecipwToProject and
' pass it to basProjectFile. On success they write the identity into the global gstr* fields and
' the window title; otherwise they show a numbered message. Load closes open result windows, then
' uses the area name to open the matching screw or reciprocating form in place of this one.
' frmResinMsngLoad and frmResinCalc later read those same globals to refill fields, combo boxes
' and result labels.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports CalroLio.Common
Imports CalroLio.Project
Namespace RecipW
Partial Friend Class frmResin
    Inherits System.Windows.Forms.Form

    '---------------------------------------------------------------------------------
    'モジュール変数
    '---------------------------------------------------------------------------------

    'センターパネルサイズ指定変数

#Region "プロジェクト  メッセージ"

    ''' <summary>
    ''' Writes the user and project identity plus the module and global calculation values to
    ''' fileName as one "name=value" line each. OpenMode.Output replaces any existing file with that
    ''' name. FreeFile supplies an unused file number, which FileClose releases at the end.
    ''' </summary>
    Private Sub WriteLog(ByVal fileName As String)

        Dim fpLog As Short

        fpLog = FreeFile()
        FileOpen(fpLog, fileName, OpenMode.Output)
        PrintLine(fpLog, "gstrUserName=" & gstrUserName)
        PrintLine(fpLog, "gstrCompanyName=" & gstrCompanyName)
        PrintLine(fpLog, "gstrProjectName=" & gstrProjectName)
        PrintLine(fpLog, "gstrArea=" & gstrArea)

        PrintLine(fpLog, "msngTc=" & msngTc)
        PrintLine(fpLog, "msngTe=" & msngTe)
        PrintLine(fpLog, "msngSh=" & msngSh)
        PrintLine(fpLog, "msngSc=" & msngSc)
        PrintLine(fpLog, "msngTs=" & msngTs)
        PrintLine(fpLog, "msngTs=" & msngTs)
        PrintLine(fpLog, "msngTd=" & msngTd)
        PrintLine(fpLog, "msngToil=" & msngToil)

        PrintLine(fpLog, "msngPd=" & msngPd)
        PrintLine(fpLog, "msngPs =" & msngPs)
        PrintLine(fpLog, "msngPe=" & msngPe)
        PrintLine(fpLog, "msngDrPs=" & msngDrPs)
        PrintLine(fpLog, "msngDrPd=" & msngDrPd)
        PrintLine(fpLog, "msngEv=" & msngEv)
        PrintLine(fpLog, "msngKw=" & msngKw)
        PrintLine(fpLog, "msngRT=" & msngRT)
        PrintLine(fpLog, "msngVTH=" & msngVTH)
        PrintLine(fpLog, "mstrRef=" & mstrRef)
        PrintLine(fpLog, "mstrSeri=" & mstrSeri)
        PrintLine(fpLog, "mintCyl=" & mintCyl)
        PrintLine(fpLog, "mintLoad=" & mintLoad)
        PrintLine(fpLog, "msngRpm=" & msngRpm)
        PrintLine(fpLog, "mstrModel=" & mstrModel)
        PrintLine(fpLog, "msngEvCoeff=" & msngEvCoeff)
        PrintLine(fpLog, "msngKwCoeff=" & msngKwCoeff)
        PrintLine(fpLog, "msngGcOut=" & msngGcOut)
        PrintLine(fpLog, "msngShIn=" & msngShIn)
        PrintLine(fpLog, "mflgWithOC=" & mflgWithOC)
        PrintLine(fpLog, "mflgDXOC =" & mflgDXOC)
        PrintLine(fpLog, "mflgWOC=" & mflgWOC)
        PrintLine(fpLog, "mflgBooster=" & mflgBooster)
        PrintLine(fpLog, "msngOHR=" & msngOHR)
        PrintLine(fpLog, "msngGL=" & msngGL)
        PrintLine(fpLog, "msngQvs=" & msngQvs)
        PrintLine(fpLog, "msngQvd =" & msngQvd)
        PrintLine(fpLog, "msngCOP=" & msngCOP)
        PrintLine(fpLog, "gsngTo=" & gsngTo)
        PrintLine(fpLog, "gsngTb=" & gsngTb)
        PrintLine(fpLog, "gsngToL  =" & gsngToL)
        PrintLine(fpLog, "gsngTbL =" & gsngTbL)
        PrintLine(fpLog, "gsngTu =" & gsngTu)
        PrintLine(fpLog, "gsngTf=" & gsngTf)
        PrintLine(fpLog, "mflgTotalErr=" & mflgTotalErr)
        PrintLine(fpLog, "mstrLimitMsg   =" & mstrLimitMsg)
        PrintLine(fpLog, "gblnFlgFatalErr   =" & gblnFlgFatalErr)
        PrintLine(fpLog, "gintInitFile=" & gintInitFile)
        PrintLine(fpLog, "Common.gstrEdition =" & gstrEdition)
        PrintLine(fpLog, "msngQmd=" & msngQmd)
        PrintLine(fpLog, "msngJHR=" & msngJHR)
        PrintLine(fpLog, "msngOilconsumption=" & msngOilconsumption)
        PrintLine(fpLog, "msngGD2 =" & msngGD2)
        PrintLine(fpLog, "gflgFlyWheel=" & gflgFlyWheel)
        PrintLine(fpLog, "gstrFlyWheel=" & gstrFlyWheel)
        PrintLine(fpLog, "msngdTPinch=" & msngdTPinch)
        PrintLine(fpLog, "msngTwIn=" & msngTwIn)
        PrintLine(fpLog, "msngTwOut=" & msngTwOut)
        PrintLine(fpLog, "msngdTapro=" & msngdTapro)

        PrintLine(fpLog, "msngRTh=" & msngRTh)
        PrintLine(fpLog, "msngCOPh=" & msngCOPh)
        PrintLine(fpLog, "msngCOPt=" & msngCOPt)
        PrintLine(fpLog, "gflgSuperCritical=" & gflgSuperCritical)
        PrintLine(fpLog, "gflgGCPinchTempInput=" & gflgGCPinchTempInput)
        PrintLine(fpLog, "msngOilaftersepa=" & msngOilaftersepa)
        PrintLine(fpLog, "msngPc=" & msngPc)
        PrintLine(fpLog, "gintRefpropFlg=" & gintRefpropFlg)
        PrintLine(fpLog, "gintRefpVer=" & gintRefpVer)
        FileClose(fpLog)

    End Sub
#End Region
#Region "【プロジェクト】機能メニュー処理の振り分け"
    ''' <summary>
    ''' Runs when a new project is created. ControlToProject must run before RecipwToProject so that
    ''' the saved array reflects what is on screen now. The globals and title change only when
    ''' CreateProject returns True, so after a failure the previous project stays current.
    ''' </summary>
    Private Sub ctlProject1_SaveProject(ByVal strUserName As String, ByVal strCompany As String, ByVal strProject As String) Handles ctlProject1.SaveProject

        'プロジェクトの新規作成時に呼び出される処理

        Dim strProjectId As String
        Dim strArea As String
        Dim blnRtn As Boolean
        Dim strProjectData() As String = Nothing
        strArea = String.Empty
        '現在の画面データをプロジェクトデータに変換
        strArea = "レシプロ単段"
        ControlToProject()
        '【テーブル】からプロジェクトファイル作成に必要なデータを取得 2018-01-16
        RecipwToProject(strProjectData)
        ' The "N" format gives 32 hex digits with no hyphens, made uppercase here, so each new
        ' project gets a fresh id.
        strProjectId = System.Guid.NewGuid.ToString("N").ToUpper
        '外部プロジェクトデータベース生成関数の呼び出し
        blnRtn = basProjectFile.CreateProject(strProjectId, strUserName, strCompany, strProject, strArea, strProjectData)
        If blnRtn = True Then
            'プロジェクトの基本情報をグローバル領域に設定
            gstrProjectId = strProjectId
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = strArea
            ' The title is the first entry read from the main word file, then "- Project:" and the
            ' project name.
            Me.Text = modWordReading(gstrMainWordFile, 1) & "- Project:" & gstrProjectName
        Else
            ' Message 13 reports a failed create. The globals are left as they were.
            MsgDRAVIDOR(13)
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Saves the current screen over the project already identified by gstrProjectId, so that id is
    ''' passed through unchanged. Only the user, company, project name and area are refreshed. The
    ''' field-copy order is the same as in SaveProject.
    ''' </summary>
    Private Sub ctlProject1_UpdateProject(ByVal strUserName As String, ByVal strCompany As String, ByVal strProject As String) Handles ctlProject1.UpdateProject



        Dim blnRtn As Boolean
        Dim strProjectData() As String = Nothing
        Dim strArea As String
        strArea = String.Empty
        '現在の画面データをプロジェクトデータに変換
        strArea = "レシプロ単段"
        ControlToProject()
        '【テーブル】からプロジェクトファイル作成に必要なデータを取得 2018-01-16
        RecipwToProject(strProjectData)
        '外部プロジェクトデータベース生成関数の呼び出し
        blnRtn = basProjectFile.UpdateProject(gstrProjectId, strUserName, strCompany, strProject, strArea, strProjectData)
        If blnRtn = True Then
            'プロジェクトの基本情報をグローバル領域に設定
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = strArea
            Me.Text = modWordReading(gstrMainWordFile, 1) & "- Project:" & gstrProjectName
        Else
            ' Message 14 reports a failed update. The globals and title keep their previous
            ' values.
            MsgDRAVIDOR(14)
        End If

    End Sub
    ''' <summary>
    ''' Runs when a project is chosen for loading. The handler first discards every result window,
    ''' then matches strArea against six known area names.
    ''' </summary>
    Private Sub ctlProject1_LoadProject(ByVal strProjectId As String, _
                                        ByVal strUserName As String, _
                                        ByVal strCompany As String, _
                                        ByVal strProject As String, _
                                        ByVal strArea As String) Handles ctlProject1.LoadProject

        'プロジェクトのロード時に呼び出される処理
        MFrmDResultCount = 0
        Dim ParentCnt As Integer


        ' Closes each result window still held in the array before it is replaced.
        If frmDResultInstance IsNot Nothing Then
            For ParentCnt = 0 To frmDResultInstance.Length - 1
                If frmDResultInstance(ParentCnt) IsNot Nothing Then
                    frmDResultInstance(ParentCnt).Close()
                End If
            Next ParentCnt
        End If
        ' With MFrmDResultCount reset to 0, this leaves an array with a single empty slot at index
        ' 0.
        ReDim frmDResultInstance(MFrmDResultCount)


        'プロジェクトロードフラグにセット
        gblnFlgRetrieve = False

        'スクリュー単段を実行中の場合
        If strArea.Equals("スクリュー単段") Then
            gstrProjectId = strProjectId
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = strArea
            Me.Hide()
            Me.Close()
            ' The screw forms read gintCycle to pick their mode. Single-stage uses frmSing with 3,
            ' and the two 2-stage areas share frmComp with 1 and 2.
            SCREWW.basGlobal.gintCycle = 3
            SCREWW.basGlobal.frmSing_1 = New SCREWW.frmSing
            SCREWW.basGlobal.frmSing_1.Show()
            Exit Sub
        End If

        'スクリュー単機２段機を実行中の場合
        If strArea.Equals("スクリュー単機２段機") Then
            gstrProjectId = strProjectId
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = strArea
            Me.Hide()
            Me.Close()
            SCREWW.basGlobal.gintCycle = 1
            SCREWW.basGlobal.frmComp_1 = New SCREWW.frmComp
            SCREWW.basGlobal.frmComp_1.Show()
            Exit Sub
        End If

        'スクリュー組合せ２段機を実行中の場合
        If strArea.Equals("スクリュー組合せ２段機") Then
            gstrProjectId = strProjectId
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = strArea
            Me.Hide()
            Me.Close()
            SCREWW.basGlobal.gintCycle = 2
            SCREWW.basGlobal.frmComp_1 = New SCREWW.frmComp
            SCREWW.basGlobal.frmComp_1.Show()
            Exit Sub
        End If

        'レシプロ単段を実行中の場合
        If strArea.Equals("レシプロ単段") Then
            gstrProjectId = strProjectId
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = strArea
            Me.Hide()
            Me.Close()
            ' A new frmResin is created even though the area is the same as this form's, so the
            ' new instance loads the selected project through frmResinMsngLoad.
            frmResin_1 = New frmResin
            frmResin_1.Show()
            Exit Sub
        End If

        'レシプロ単機二段を実行中の場合
        If strArea.Equals("レシプロ単機二段") Then
            gstrProjectId = strProjectId
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = strArea
            Me.Hide()
            Me.Close()
            frmReCom_1 = New frmReCom
            frmReCom_1.Show()
            Exit Sub
        End If

        'レシプロ組合せ二段を実行中の場合
        If strArea.Equals("レシプロ組合せ二段") Then
            gstrProjectId = strProjectId
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = strArea
            Me.Hide()
            Me.Close()
            frmReSepa_1 = New frmReSepa
            frmReSepa_1.Show()
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Deletes a stored project by id. Only gstrProjectId is cleared, and only when the deleted
    ''' project was the current one; the user, company, name and area globals are kept.
    ''' </summary>
    Private Sub ctlProject1_DeleteProject(ByVal strProjectId As String) Handles ctlProject1.DeleteProject

        'ローカル変数宣言
        Dim blnRtn As Boolean

        'プロジェクトの削除
        blnRtn = basProjectFile.DeleteProject(strProjectId)

        'プロジェクト削除処理が成功した場合
        If blnRtn = True Then

            '削除されたプロジェクトがカレントのプロジェクトの場合
            If strProjectId = gstrProjectId Then
                gstrProjectId = Nothing
            End If

        Else
            '失敗した場合、エラーメッセージを表示して処理を終了する
            MsgDRAVIDOR(11)
            Exit Sub
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Loads the current project into this form's module fields and combo boxes. If the globals
    ''' hold a project from a different area, the identity is reset to the default names and the id
    ''' and area are cleared, so no project is loaded. A Nothing area skips that reset.
    ''' </summary>
    Private Sub frmResinMsngLoad()
        Dim strProjectData() As String = Nothing
        If gstrArea IsNot Nothing Then
            If Not gstrArea.Equals("レシプロ単段") Then
                gstrProjectId = Nothing
                gstrUserName = "Default User"
                gstrCompanyName = "Default Company"
                gstrProjectName = "Default Project"
                gstrArea = Nothing
            End If
        End If

        ' VB string "=" treats Nothing as an empty string, so a cleared gstrArea makes this test
        ' False without an exception. Both operands are evaluated because And does not
        ' short-circuit.
        If gstrProjectId IsNot Nothing And gstrArea = "レシプロ単段" Then
            strProjectData = basProjectFile.GetProject(gstrProjectId)
            ' GetProject returns Nothing when the project cannot be read, and message 15 is shown.
            ' Otherwise ProjectToRecipw fills the module fields, and the refrigerant, series,
            ' cylinder and load combo boxes are set from them.
            If strProjectData Is Nothing Then
                MsgDRAVIDOR(15)
            Else
                ProjectToRecipw(strProjectData)
                cboRef.Text = mstrRef
                cboSeri.Text = mstrSeri
                cboCyl.Text = CStr(mintCyl)
                cboLoad.Text = CStr(mintLoad)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the stored result labels for a loaded single-stage reciprocating project. It relies on
    ''' frmResinMsngLoad having filled the module fields first.
    ''' </summary>
    Private Sub frmResinCalc()
        Dim strRtUnit As String = String.Empty
        Dim strKwUnit As String = String.Empty


        If gstrProjectId IsNot Nothing And gstrArea = "レシプロ単段" Then
            ' A result is treated as present only when a model name is set and both msngRT and
            ' msngKw are non-zero. A freshly loaded project without a computed result therefore
            ' leaves the labels untouched.
            If mstrModel IsNot Nothing And msngRT <> 0# And msngKw <> 0# Then
                frmResultTrue()
                lblModelIndi.Text = mstrModel 'v7.15.x loader modification
                lblOcIndi.Text = modOcTyp(mflgDXOC, mflgWOC)
                'レシプロ単段データのとき、冷凍能力、軸動力単位変換しない場合
                strRtUnit = Trim(cboRT.Text)
                strKwUnit = Trim(cboKW.Text)


                lblRTIndi.Text = gobjRar3.RoundFormat((IndiUnitCh_Heat(strRtUnit, msngRT)), "Off", strRtUnit)
                lblKwIndi.Text = gobjRar3.RoundFormat((UNIT.modUnitChngPower_Indi(strKwUnit, msngKw)), "Off", strKwUnit)
            End If
        End If
    End Sub
End Class
End Namespace
