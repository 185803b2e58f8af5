' Toolbar user control that opens project dialogs and turns their confirmed results into events
' for the hosting form to handle. Each button handler creates a modal dialog, reads its fields
' only when it closes with OK, raises one event, then disposes the dialog. The list dialogs for
' retrieving and deleting get an area label derived from the parent form's type. The shared global
' project id decides whether the update button saves or updates.
Namespace Project
Public Class ctlProject
    ''' <summary>
    ''' The events carry only strings; the control stores nothing itself and leaves saving, loading
    ''' and deleting to the event handlers.
    ''' </summary>
    Public Event SaveProject(ByVal strUserName As String, ByVal strCompany As String, ByVal strProject As String)
    Public Event UpdateProject(ByVal strUserName As String, ByVal strCompany As String, ByVal strProject As String)
    Public Event LoadProject(ByVal strProjectId As String, ByVal strUserName As String, ByVal strCompany As String, ByVal strProject As String, ByVal strArea As String)
    Public Event DeleteProject(ByVal strProjectId As String)

    ''' <summary>
    ''' New Project Button
    ''' </summary>
    Private Sub tsbNewProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNewProject.Click
        Dim fLoadPro As New frmProjectInfo
        fLoadPro.ShowDialog()
        ' If the dialog is cancelled or closed, no event is raised.
        If fLoadPro.DialogResult = Windows.Forms.DialogResult.OK Then

            RaiseEvent SaveProject(fLoadPro.strUserName, fLoadPro.strCompanyName, fLoadPro.strProjectName)
        End If
        fLoadPro.Dispose()
    End Sub
    ''' <summary>
    ''' Update Project
    ''' Update project name, user name
    ''' </summary>
    Private Sub tsbUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbUpdate.Click
        Dim fLoadPro As New frmProjectInfo
        ' When no project id is set globally, this falls back to a new save with a dialog in
        ' non-update mode, so the button still works before any project exists.
        If Common.basGlobal.gstrProjectId = Nothing Then
            fLoadPro.blnUpdate = False
            fLoadPro.ShowDialog()

            If fLoadPro.DialogResult = Windows.Forms.DialogResult.OK Then
                RaiseEvent SaveProject(fLoadPro.strUserName, fLoadPro.strCompanyName, fLoadPro.strProjectName)
            End If
        Else
            fLoadPro.blnUpdate = True
            fLoadPro.ShowDialog()
            If fLoadPro.DialogResult = Windows.Forms.DialogResult.OK Then
                RaiseEvent UpdateProject(fLoadPro.strUserName, fLoadPro.strCompanyName, fLoadPro.strProjectName)
            End If
        End If
        ' Disposal comes after the event because the dialog's fields are read as the event's
        ' arguments.
        fLoadPro.Dispose()
    End Sub
    ''' <summary>
    ''' Load Project
    ''' Display retrieve form
    ''' </summary>
    Private Sub tsbRetrieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRetrieve.Click
        Dim fLoadPro As New frmProjectList
        ' The area is set before ShowDialog so the list dialog already has it while it is shown.
        fLoadPro.strArea = GetArea()
        fLoadPro.blnDeleting = False
        fLoadPro.ShowDialog()

        If fLoadPro.DialogResult = Windows.Forms.DialogResult.OK Then

            ' The area argument is read back from the dialog rather than recomputed with GetArea.
            RaiseEvent LoadProject(fLoadPro.strProjectId, fLoadPro.strUserName, fLoadPro.strCompanyName, fLoadPro.strProjectName, fLoadPro.strArea)
        End If
        fLoadPro.Dispose()
    End Sub
    ''' <summary>
    ''' Delete Project
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click
        Dim fLoadPro As New frmProjectList
        fLoadPro.strArea = GetArea()
        ' The same list dialog serves deletion through this flag, and only the chosen id is passed
        ' on.
        fLoadPro.blnDeleting = True
        fLoadPro.ShowDialog()

        If fLoadPro.DialogResult = Windows.Forms.DialogResult.OK Then

            RaiseEvent DeleteProject(fLoadPro.strProjectId)
        End If
        fLoadPro.Dispose()
    End Sub

    ''' <summary>
    ''' Load Control
    ''' </summary>
    Private Sub ctlProject_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ctlProjectControlCaption()
    End Sub
    ''' <summary>
    ''' For control Caption
    ''' </summary>
    Public Sub ctlProjectControlCaption()
        ' Tooltips come from caption indices 44 to 47. The method is public, so a host can apply
        ' them again after load.
        tsbNewProject.ToolTipText = Common.basWord.CaptionDRAVIDOR(44)
        tsbUpdate.ToolTipText = Common.basWord.CaptionDRAVIDOR(45)
        tsbRetrieve.ToolTipText = Common.basWord.CaptionDRAVIDOR(46)
        tsbDelete.ToolTipText = Common.basWord.CaptionDRAVIDOR(47)
    End Sub
    ''' <summary>
    ''' Retrieve Area name
    ''' </summary>
    Private Function GetArea() As String
        ' The result stays empty when there is no parent, when the parent is none of the listed
        ' forms, or when the parent is frmComp and gintCycle is neither 1 nor 2.
        Dim strArea As String = String.Empty
        If Me.Parent IsNot Nothing Then
            If TypeOf Me.Parent Is SCREWW.frmSing Then
                strArea = "スクリュー単段"
            ElseIf TypeOf Me.Parent Is SCREWW.frmComp Then
                ' For frmComp, the label depends on the global cycle value at the moment of the
                ' click.
                If SCREWW.basGlobal.gintCycle = 1 Then
                    strArea = "スクリュー単機２段機"
                ElseIf SCREWW.basGlobal.gintCycle = 2 Then
                    strArea = "スクリュー組合せ２段機"
                End If
            ElseIf TypeOf Me.Parent Is RecipW.frmResin Then
                strArea = "レシプロ単段"
            ElseIf TypeOf Me.Parent Is RecipW.frmReCom Then
                strArea = "レシプロ単機二段"
            ElseIf TypeOf Me.Parent Is RecipW.frmReSepa Then
                strArea = "レシプロ組合せ二段"
            End If
        End If

        Return strArea
    End Function
End Class
End Namespace
