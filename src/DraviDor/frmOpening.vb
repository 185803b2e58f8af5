Option Strict Off
Option Explicit On

Imports CalroLio.Common.basCommon
Namespace DraviDor
''' <summary>
''' Splash window shown while the launcher starts (frmStart_Load, DisplayForm); the edition is
''' already decided, so the version text matches the About box.
''' </summary>
Friend Class frmOpening
    Inherits System.Windows.Forms.Form

    Private Sub frmOpening_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        lblVersion.Text = "Ver. " & GetVersionNumber()
    End Sub
End Class
End Namespace
