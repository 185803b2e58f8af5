' Saves and updates the project data for this two-stage reciprocating form, and writes a
' diagnostic dump of the form's calculation state. The two handlers on CtlProject1 follow the same
' steps: copy control values into project variables, fill a string array through RecipwToProject,
' and pass it to basProjectFile. If that call succeeds, the project's identity is stored in
' globals and the window title is refreshed; if it fails, a numbered message is shown. Save
' creates a new id, while Update reuses gstrProjectId, so Update needs that global to already hold
' an existing project's id.
Imports CalroLio.Common
Imports CalroLio.Project

Namespace RecipW
Partial Friend Class frmReSepa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes each listed global and form field as one "name=value" line, in a fixed order, to the
    ''' file at fileName.
    ''' </summary>
    Private Sub WriteLog(ByVal fileName As String)

        Dim fn As Short

        GetAppPath()

        ' FreeFile returns a file number not in use, so this log cannot clash with another file
        ' opened through the same Visual Basic file functions.
        fn = FreeFile()
        ' Output mode creates the file or empties an existing one, so each call replaces the
        ' previous dump. Errors from a bad path are not caught here and pass to the caller.
        FileOpen(fn, fileName, OpenMode.Output)
        PrintLine(fn, "gstrUserName=" & gstrUserName)
        PrintLine(fn, "gstrCompanyName=" & gstrCompanyName)
        PrintLine(fn, "gstrProjectName=" & gstrProjectName)
        PrintLine(fn, "gstrArea=" & gstrArea)
        ' CStr formats numbers using the current culture, so a value like 1.5 may appear as "1,5"
        ' under some regional settings. Booleans appear as "True" or "False".
        PrintLine(fn, "msngTc=" & CStr(msngTc))
        PrintLine(fn, "msngTm=" & CStr(msngTm))
        PrintLine(fn, "msngTe=" & CStr(msngTe))
        PrintLine(fn, "msngSh=" & CStr(msngSh))
        PrintLine(fn, "msngSc=" & CStr(msngSc))
        PrintLine(fn, "msngShm=" & CStr(msngShm))
        PrintLine(fn, "msngScm=" & CStr(msngScm))
        PrintLine(fn, "msngTs=" & CStr(msngTs))
        PrintLine(fn, "msngTs=" & CStr(msngTs))
        PrintLine(fn, "msngT2S=" & CStr(msngT2S))
        PrintLine(fn, "msngT2L=" & CStr(msngT2L))
        PrintLine(fn, "msngT2=" & CStr(msngT2))
        PrintLine(fn, "msngPd=" & CStr(msngPd))
        PrintLine(fn, "msngPm=" & CStr(msngPm))
        PrintLine(fn, "msngPs=" & CStr(msngPs))
        PrintLine(fn, "msngPe=" & CStr(msngPe))
        PrintLine(fn, "msngDrPs=" & CStr(msngDrPs))
        PrintLine(fn, "msngDrPd=" & CStr(msngDrPd))
        PrintLine(fn, "msngRpmH=" & CStr(msngRpmH))
        PrintLine(fn, "msngRpmL=" & CStr(msngRpmL))
        PrintLine(fn, "msngEvH=" & CStr(msngEvH))
        PrintLine(fn, "msngEvL=" & CStr(msngEvL))
        PrintLine(fn, "msngKwH=" & CStr(msngKwH))
        PrintLine(fn, "msngKwL=" & CStr(msngKwL))
        PrintLine(fn, "msngRT=" & CStr(msngRT))
        PrintLine(fn, "msngVTHH=" & CStr(msngVTHH))
        PrintLine(fn, "msngVTHL=" & CStr(msngVTHL))
        PrintLine(fn, "mstrRef=" & CStr(mstrRef))
        PrintLine(fn, "mstrSeriL=" & CStr(mstrSeriL))
        PrintLine(fn, "mstrModelH=" & CStr(mstrModelH))
        PrintLine(fn, "mstrModelL=" & CStr(mstrModelL))
        PrintLine(fn, "msngEvCoeff=" & CStr(msngEvCoeff))
        PrintLine(fn, "msngKwCoeff=" & CStr(msngKwCoeff))
        PrintLine(fn, "msngShIn=" & CStr(msngShIn))
        PrintLine(fn, "msngCSL=" & CStr(msngCSL))
        PrintLine(fn, "mflgDXOC=" & CStr(mflgDXOC))
        PrintLine(fn, "mflgBooster=" & CStr(mflgBooster))
        PrintLine(fn, "msngGL=" & CStr(msngGL))
        PrintLine(fn, "msngQvs=" & CStr(msngQvs))
        PrintLine(fn, "msngQvd=" & CStr(msngQvd))
        PrintLine(fn, "msngCOP=" & CStr(msngCOP))

        PrintLine(fn, "mflgTotalErr=" & CStr(mflgTotalErr))
        PrintLine(fn, "mstrLimitMsg=" & CStr(mstrLimitMsg))

        PrintLine(fn, "gblnFlgFatalErr=" & CStr(gblnFlgFatalErr))
        PrintLine(fn, "gintInitFile=" & CStr(gintInitFile))
        PrintLine(fn, "Common.gstrEdition=" & CStr(Common.gstrEdition))

        PrintLine(fn, "msngRTh=" & CStr(msngRTh))
        PrintLine(fn, "msngCOPh=" & CStr(msngCOPh))
        PrintLine(fn, "msngCOPt=" & CStr(msngCOPt))
        PrintLine(fn, "mflgNotCalc=" & CStr(mflgNotCalc))

        PrintLine(fn, "mflgIntCooler=" & CStr(mflgIntCooler))
        PrintLine(fn, "mflgGusCooler=" & CStr(mflgGusCooler))
        PrintLine(fn, "msngRTM=" & CStr(msngRTM))
        PrintLine(fn, "msngRTIC=" & CStr(msngRTIC))
        PrintLine(fn, "msngRTGC=" & CStr(msngRTGC))

        PrintLine(fn, "msngGM=" & CStr(msngGM))
        PrintLine(fn, "msngGH=" & CStr(msngGH))

        PrintLine(fn, "msngGmIc=" & CStr(msngGmIc))
        PrintLine(fn, "msngGmGc=" & CStr(msngGmGc))
        PrintLine(fn, "msngGmSL=" & CStr(msngGmSL))
        PrintLine(fn, "msngQvm=" & CStr(msngQvm))
        PrintLine(fn, "msngQvIc=" & CStr(msngQvIc))
        PrintLine(fn, "msngQvGc=" & CStr(msngQvGc))
        PrintLine(fn, "msngQvSL=" & CStr(msngQvSL))

        PrintLine(fn, "mstrSeriH=" & CStr(mstrSeriH))
        PrintLine(fn, "mintCylH=" & CStr(mintCylH))
        PrintLine(fn, "mintCylL=" & CStr(mintCylL))
        PrintLine(fn, "mintLoadH=" & CStr(mintLoadH))
        PrintLine(fn, "mintLoadL=" & CStr(mintLoadL))
        PrintLine(fn, "msngToilH=" & CStr(msngToilH))

        PrintLine(fn, "msngToilL=" & CStr(msngToilL))

        PrintLine(fn, "mflgwithOCH=" & CStr(mflgwithOCH))
        PrintLine(fn, "mflgwithOCL=" & CStr(mflgwithOCL))

        PrintLine(fn, "mflgDXOCH=" & CStr(mflgDXOCH))
        PrintLine(fn, "mflgDXOCL=" & CStr(mflgDXOCL))
        PrintLine(fn, "mflgWOCH=" & CStr(mflgWOCH))
        PrintLine(fn, "mflgWOCL=" & CStr(mflgWOCL))
        PrintLine(fn, "msngOHRH=" & CStr(msngOHRH))
        PrintLine(fn, "msngOHRL=" & CStr(msngOHRL))

        PrintLine(fn, "msngGmDxOcH=" & CStr(msngGmDxOcH))
        PrintLine(fn, "msngGmDxOcL=" & CStr(msngGmDxOcL))
        PrintLine(fn, "msngQvDxOcH=" & CStr(msngQvDxOcH))
        PrintLine(fn, "msngQvDxOcL=" & CStr(msngQvDxOcL))
        PrintLine(fn, "msngJHRH=" & CStr(msngJHRH))
        PrintLine(fn, "msngJHRL=" & CStr(msngJHRL))
        PrintLine(fn, "msngOilconsumptionH=" & CStr(msngOilconsumptionH))
        PrintLine(fn, "msngOilconsumptionL=" & CStr(msngOilconsumptionL))
        PrintLine(fn, "msngOilaftersepaH=" & CStr(msngOilaftersepaH))
        PrintLine(fn, "msngOilaftersepaL=" & CStr(msngOilaftersepaL))

        PrintLine(fn, "msngPc=" & CStr(msngPc))


        PrintLine(fn, "gintRefpropFlg=" & CStr(gintRefpropFlg))
        PrintLine(fn, "gintRefpVer=" & CStr(gintRefpVer))

        ' Closing the file flushes the written lines and releases the file number for later
        ' FreeFile calls.
        FileClose(fn)

    End Sub
    '
    '   機能        :Projectの新規作成処理
    '   返り値      :なし
    Private Sub ctlProject1_SaveProject(ByVal strUserName As String, _
                                        ByVal strCompany As String, _
                                        ByVal strProject As String) Handles CtlProject1.SaveProject
        ' bRet records whether basProjectFile accepted the save, and decides whether the globals
        ' and title change.
        Dim bRet As Boolean
        Dim strArea As String = String.Empty
        Dim varString() As String = Nothing
        Dim strId As String = Nothing

        ' This fixed label is saved as the project's area and copied to gstrArea on success, so
        ' every project saved from this form has the same area.
        strArea = "レシプロ組合せ二段"

        'コントロール --> プロジェクト変数
        ControlToProject()

        '入力値画面　-->　プロジェクト変数
        Call RecipwToProject(varString)

        'Projectをファイルへ保存する
        strId = System.Guid.NewGuid.ToString("N").ToUpper

        ' strId is a new GUID in "N" format: 32 hex digits without hyphens, uppercased here. The
        ' globals are set only after this call succeeds, so a failed save keeps the previously
        ' loaded project's identity and title.
        bRet = basProjectFile.CreateProject(strId, strUserName, strCompany, strProject, strArea, varString)
        If bRet = True Then
            'Projectを変数へ保持する
            gstrProjectId = strId
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = strArea

            ' The title joins word entry 3 from the main word file with the project name. For a
            ' project named "A1", it ends in "- Project:A1", and no space is added before the
            ' dash.
            Me.Text = modWordReading(gstrMainWordFile, 3) + "- Project:" + gstrProjectName
        Else
            ' Message 13 from basWord reports the failed create. Nothing else is changed, so the
            ' user can retry.
            Call basWord.MsgDRAVIDOR(13)
        End If


    End Sub
    '
    '   機能        :Projectの更新保存処理
    '   返り値      :なし
    Private Sub ctlProject1_UpdateProject(ByVal strUserName As String, _
                                          ByVal strCompany As String, _
                                          ByVal strProject As String) Handles CtlProject1.UpdateProject
        ' As in SaveProject, bRet decides whether the in-memory project details follow the file
        ' update.
        Dim bRet As Boolean
        Dim strArea As String = String.Empty
        Dim varString() As String = Nothing

        ' This uses the same area label as SaveProject, so updating a project from this form keeps
        ' or resets its area to this value.
        strArea = "レシプロ組合せ二段"

        'コントロール --> プロジェクト変数
        ControlToProject()

        '入力値画面　-->　プロジェクト変数
        Call RecipwToProject(varString)

        'Projectをファイルへ保存する
        bRet = basProjectFile.UpdateProject(gstrProjectId, strUserName, strCompany, strProject, strArea, varString)
        ' The existing gstrProjectId is passed unchanged, so this overwrites that project's stored
        ' data instead of creating a new entry. The id global is therefore not reassigned here.
        If bRet = True Then
            'Projectを変数へ保持する
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = strArea

            'プロジェクト名を更新する
            Me.Text = modWordReading(gstrMainWordFile, 3) + "- Project:" + gstrProjectName
        Else
            ' Message 14 reports the failed update. The globals and title keep their earlier
            ' values.
            Call basWord.MsgDRAVIDOR(14)
        End If


    End Sub
End Class
End Namespace
