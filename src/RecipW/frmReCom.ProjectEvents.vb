' Handles the project-file events raised by ctlProject1 for this form: save as new, update, load,
' delete, plus a state dump to a text file. Save and update take the same route. Both call
' ControlToProject and RecipwToProject to turn the form's current state into a line array. They
' then pass those lines, the user, company and project names, and a fixed area string to the
' project-file routines. Only when that call returns True do they copy the project identity into
' the shared gstr globals and retitle the window. Load uses the area string to decide which
' calculation form replaces this one.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Imports CalroLio.Common.basCommon
Imports CalroLio.Common.basGlobal
Imports CalroLio.Common.basWord
Imports CalroLio.RecipW.basRECIPW
Imports CalroLio.RecipW.basGlobal
Imports CalroLio.Report.basReport
Imports CalroLio.Project.basProjectFile

Namespace RecipW
Partial Friend Class frmReCom
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each save generates a fresh 32-character uppercase GUID with no hyphens, so it always
    ''' produces a new project id and never reuses gstrProjectId; overwriting an existing record is
    ''' left to the update handler.
    ''' </summary>
    Private Sub ctlProject1_SaveProject(ByVal strUserName As String, ByVal strCompany As String, ByVal strProject As String) Handles ctlProject1.SaveProject
        Dim blnRet As Boolean
        Dim strLines() As String = Nothing
        Dim strArea As String = String.Empty
        Dim strUUID As String = Nothing

        ' This area string is the same one LoadProject matches to reopen a frmReCom, so changing
        ' it here would send projects saved from this form to a different branch, or to no branch,
        ' when they are loaded.
        strArea = "レシプロ単機二段"

        ' ControlToProject runs before RecipwToProject here and in the update handler, and both
        ' run before the project-file call that receives strLines.
        ControlToProject()

        RecipwToProject(strLines)

        ' UUID
        strUUID = System.Guid.NewGuid.ToString("N").ToUpper()

        ' The globals change only when CreateProject returns True; on failure the previous project
        ' identity stays current.
        blnRet = CreateProject(strUUID, strUserName, strCompany, strProject, strArea, strLines)
        If blnRet = True Then

            ' Storing the new id makes it the target of the next update, because the update
            ' handler passes gstrProjectId.
            gstrProjectId = strUUID
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = strArea
            ' The title is the second entry read from the main word file, followed by "- Project:"
            ' and the project name.
            Me.Text = modWordReading(gstrMainWordFile, 2) + "- Project:" + gstrProjectName
        Else
            ' On failure a message is shown and no global or title is changed.
            MsgDRAVIDOR(13)
        End If
    End Sub

    ''' <summary>
    ''' Unlike save, no id is generated: the record is identified by gstrProjectId, which save and
    ''' load set and delete may clear to Nothing.
    ''' </summary>
    Private Sub ctlProject1_UpdateProject(ByVal strUserName As String, ByVal strCompany As String, ByVal strProject As String) Handles ctlProject1.UpdateProject
        Dim blnRet As Boolean
        Dim strLines() As String = Nothing
        Dim strArea As String = String.Empty

        strArea = "レシプロ単機二段"

        ControlToProject()

        RecipwToProject(strLines)

        ' The same area constant as in save is sent, so an update also makes the project reopen as
        ' this form type.
        blnRet = UpdateProject(gstrProjectId, strUserName, strCompany, strProject, strArea, strLines)
        If blnRet = True Then

            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = strArea
            Me.Text = modWordReading(gstrMainWordFile, 2) + "- Project:" + gstrProjectName
        Else
            MsgDRAVIDOR(14)
        End If
    End Sub

    ''' <summary>
    ''' Before switching forms, every open result window is closed and the result-window bookkeeping
    ''' is reset. This happens whatever the area turns out to be.
    ''' </summary>
    Private Sub ctlProject1_LoadProject(ByVal strProjectId As String, ByVal strUserName As String, ByVal strCompany As String, ByVal strProject As String, ByVal strArea As String) Handles ctlProject1.LoadProject
        Dim intDResult As Integer

        '<予圧縮>
        MFrmDResultCount = 0
        ' The array may not exist yet, and its slots may be empty, hence both Nothing checks
        ' before calling Close.
        If frmDResultInstance IsNot Nothing Then
            For intDResult = 0 To frmDResultInstance.Length - 1
                If Not (frmDResultInstance(intDResult) Is Nothing) Then
                    frmDResultInstance(intDResult).Close()
                End If
            Next
        End If
        ' With MFrmDResultCount at 0, ReDim leaves a one-element array holding Nothing, ready for
        ' the next result window.
        ReDim frmDResultInstance(MFrmDResultCount)
        '</予圧縮>

        gblnFlgRetrieve = False

        ' Each branch sets the same five globals, then hides and closes this form and shows a new
        ' form chosen by the area. If no branch matches, the globals stay as they were and this
        ' form stays open, but the result windows are already closed and gblnFlgRetrieve is
        ' already False.
        If strArea.Equals("スクリュー単段") Then

            gstrProjectId = strProjectId
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = strArea

            Me.Hide()
            Me.Close()
            ' Each screw branch sets gintCycle before creating and showing its form: 3 for
            ' frmSing, and 1 or 2 for the two areas that share frmComp.
            SCREWW.basGlobal.gintCycle = 3
            SCREWW.basGlobal.frmSing_1 = New SCREWW.frmSing
            SCREWW.basGlobal.frmSing_1.Show()

        ElseIf strArea.Equals("スクリュー単機２段機") Then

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

        ElseIf strArea.Equals("スクリュー組合せ２段機") Then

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
        ElseIf strArea.Equals("レシプロ単段") Then

            gstrProjectId = strProjectId
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = strArea

            Me.Hide()
            Me.Close()
            frmResin_1 = New frmResin
            frmResin_1.Show()

        ElseIf strArea.Equals("レシプロ単機二段") Then

            gstrProjectId = strProjectId
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = strArea

            Me.Hide()
            Me.Close()
            ' Even when the loaded area belongs to this form, a new frmReCom instance replaces the
            ' current one; the state is not reloaded in place.
            frmReCom_1 = New frmReCom
            frmReCom_1.Show()

        ElseIf strArea.Equals("レシプロ組合せ二段") Then

            gstrProjectId = strProjectId
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = strArea

            Me.Hide()
            Me.Close()
            frmReSepa_1 = New frmReSepa
            frmReSepa_1.Show()

        End If
    End Sub

    ''' <summary>
    ''' Only the current-project id is cleared, and only when the deleted project is the current
    ''' one. The other identity globals and the window title keep their old values, so a later
    ''' update passes Nothing as the id.
    ''' </summary>
    Private Sub ctlProject1_DeleteProject(ByVal strProjectId As String) Handles ctlProject1.DeleteProject
        Dim blnRet As Boolean

        blnRet = DeleteProject(strProjectId)
        If blnRet = True Then
            If strProjectId = gstrProjectId Then
                gstrProjectId = Nothing
            End If
        Else
            MsgDRAVIDOR(11)
        End If
    End Sub

    ''' <summary>
    ''' Writes one "name=value" line per identity global and calculation field to fileName.
    ''' OpenMode.Output replaces any existing file of that name.
    ''' </summary>
    Private Sub WriteLog(ByVal fileName As String)
        Dim intFsaveNo As Short

        GetAppPath()

        ' FreeFile returns a file number not currently in use, which every PrintLine below and the
        ' final FileClose share.
        intFsaveNo = FreeFile()
        FileOpen(intFsaveNo, fileName, OpenMode.Output)

        PrintLine(intFsaveNo, "gstrUserName=" & gstrUserName)
        PrintLine(intFsaveNo, "gstrCompanyName=" & gstrCompanyName)
        PrintLine(intFsaveNo, "gstrProjectName=" & gstrProjectName)
        PrintLine(intFsaveNo, "gstrArea=" & gstrArea)

        ' Single values are joined with &, which converts them with the current culture, so the
        ' decimal separator in the log can vary between machines.
        PrintLine(intFsaveNo, "msngTc=" & msngTc)
        PrintLine(intFsaveNo, "msngTm=" & msngTm)
        PrintLine(intFsaveNo, "msngTe=" & msngTe)
        PrintLine(intFsaveNo, "msngSh=" & msngSh)
        PrintLine(intFsaveNo, "msngSc=" & msngSc)
        PrintLine(intFsaveNo, "msngShm=" & msngShm)
        PrintLine(intFsaveNo, "msngScm=" & msngScm)

        PrintLine(intFsaveNo, "msngTs=" & msngTs)
        PrintLine(intFsaveNo, "msngTs=" & msngTs)

        PrintLine(intFsaveNo, "msngT2S=" & msngT2S)
        PrintLine(intFsaveNo, "msngT2L=" & msngT2L)
        PrintLine(intFsaveNo, "msngT2=" & msngT2)

        PrintLine(intFsaveNo, "msngToil=" & msngToil)

        PrintLine(intFsaveNo, "msngPd=" & msngPd)
        PrintLine(intFsaveNo, "msngPm=" & msngPm)
        PrintLine(intFsaveNo, "msngPs=" & msngPs)
        PrintLine(intFsaveNo, "msngPe=" & msngPe)

        PrintLine(intFsaveNo, "msngDrPs=" & msngDrPs)
        PrintLine(intFsaveNo, "msngDrPd=" & msngDrPd)

        PrintLine(intFsaveNo, "msngEvH=" & msngEvH)
        PrintLine(intFsaveNo, "msngEvL=" & msngEvL)
        PrintLine(intFsaveNo, "msngKw=" & msngKw)
        PrintLine(intFsaveNo, "msngRT=" & msngRT)
        PrintLine(intFsaveNo, "msngVTHH=" & msngVTHH)
        PrintLine(intFsaveNo, "msngVTHL=" & msngVTHL)

        PrintLine(intFsaveNo, "mstrRef=" & mstrRef)
        PrintLine(intFsaveNo, "mstrSeri=" & mstrSeri)
        ' Integer and flag fields go through CStr, giving the same text that & would produce.
        PrintLine(intFsaveNo, "mintCyl=" & CStr(mintCyl))
        PrintLine(intFsaveNo, "mintLoad=" & CStr(mintLoad))

        PrintLine(intFsaveNo, "msngRpm=" & msngRpm)
        PrintLine(intFsaveNo, "mstrModel=" & mstrModel)

        PrintLine(intFsaveNo, "msngEvCoeff=" & msngEvCoeff)
        PrintLine(intFsaveNo, "msngKwCoeff=" & msngKwCoeff)

        PrintLine(intFsaveNo, "msngShIn=" & msngShIn)
        PrintLine(intFsaveNo, "msngCSL=" & msngCSL)

        PrintLine(intFsaveNo, "mflgWithOC=" & CStr(mflgWithOC))
        PrintLine(intFsaveNo, "mflgDXOC=" & CStr(mflgDXOC))
        PrintLine(intFsaveNo, "mflgWOC=" & CStr(mflgWOC))
        PrintLine(intFsaveNo, "mflgBooster=" & CStr(mflgBooster))
        PrintLine(intFsaveNo, "msngOHR=" & msngOHR)
        PrintLine(intFsaveNo, "msngGL=" & msngGL)
        PrintLine(intFsaveNo, "msngQvs=" & msngQvs)
        PrintLine(intFsaveNo, "msngQvd=" & msngQvd)
        PrintLine(intFsaveNo, "msngCOP=" & msngCOP)

        PrintLine(intFsaveNo, "gsngTo=" & gsngTo)
        PrintLine(intFsaveNo, "gsngTb=" & gsngTb)
        PrintLine(intFsaveNo, "gsngToL=" & gsngToL)
        PrintLine(intFsaveNo, "gsngTbL=" & gsngTbL)
        PrintLine(intFsaveNo, "gsngTu=" & gsngTu)
        PrintLine(intFsaveNo, "gsngTf=" & gsngTf)

        PrintLine(intFsaveNo, "mflgTotalErr=" & CStr(mflgTotalErr))
        PrintLine(intFsaveNo, "mstrLimitMsg=" & mstrLimitMsg)
        PrintLine(intFsaveNo, "gblnFlgFatalErr=" & gblnFlgFatalErr)
        PrintLine(intFsaveNo, "gintInitFile=" & CStr(gintInitFile))
        ' The edition is read from the Common module's basGlobal, named in full because RecipW
        ' imports its own basGlobal as well.
        PrintLine(intFsaveNo, "Common.gstrEdition=" & Common.basGlobal.gstrEdition)

        PrintLine(intFsaveNo, "msngJHR=" & msngJHR)
        PrintLine(intFsaveNo, "msngOilconsumption=" & msngOilconsumption)
        PrintLine(intFsaveNo, "msngGD2=" & msngGD2)

        PrintLine(intFsaveNo, "gflgFlyWheel=" & CStr(gflgFlyWheel))
        PrintLine(intFsaveNo, "gstrFlyWheel=" & gstrFlyWheel)

        PrintLine(intFsaveNo, "msngRTh=" & msngRTh)
        PrintLine(intFsaveNo, "msngCOPh=" & msngCOPh)
        PrintLine(intFsaveNo, "msngCOPt=" & msngCOPt)
        PrintLine(intFsaveNo, "msngOilaftersepa=" & msngOilaftersepa)
        PrintLine(intFsaveNo, "mflgNotCalc=" & CStr(mflgNotCalc))
        PrintLine(intFsaveNo, "mflgIntCooler=" & CStr(mflgIntCooler))
        PrintLine(intFsaveNo, "mflgGusCooler=" & CStr(mflgGusCooler))
        PrintLine(intFsaveNo, "msngRTM=" & msngRTM)
        PrintLine(intFsaveNo, "msngRTIC=" & msngRTIC)
        PrintLine(intFsaveNo, "msngRTGC=" & msngRTGC)
        PrintLine(intFsaveNo, "msngGM=" & msngGM)
        PrintLine(intFsaveNo, "msngGH=" & msngGH)
        PrintLine(intFsaveNo, "msngGmIc=" & msngGmIc)
        PrintLine(intFsaveNo, "msngGmGc=" & msngGmGc)
        PrintLine(intFsaveNo, "msngGmDxOc=" & msngGmDxOc)
        PrintLine(intFsaveNo, "msngGmSL=" & msngGmSL)
        PrintLine(intFsaveNo, "msngQvm=" & msngQvm)
        PrintLine(intFsaveNo, "msngQvIc=" & msngQvIc)
        PrintLine(intFsaveNo, "msngQvGc=" & msngQvGc)
        PrintLine(intFsaveNo, "msngQvDxOc=" & msngQvDxOc)
        PrintLine(intFsaveNo, "msngQvSL=" & msngQvSL)

        PrintLine(intFsaveNo, "msngPc=" & msngPc)

        PrintLine(intFsaveNo, "gintRefpropFlg=" & CStr(gintRefpropFlg))
        PrintLine(intFsaveNo, "gintRefpVer=" & CStr(gintRefpVer))

        ' Closing the file number flushes the written lines and frees the number for later
        ' FreeFile calls.
        FileClose(intFsaveNo)

    End Sub

End Class
End Namespace
