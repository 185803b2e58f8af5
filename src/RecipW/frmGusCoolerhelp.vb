Option Strict Off
Option Explicit On
Imports CalroLio.Common.basCommon

Namespace RecipW
''' <summary>
''' Help of the gas cooler dialog (its Help button). The text is Sub word entries 961-965; OK, Esc
''' and Enter close it.
''' </summary>
Friend Class frmGusCoolerhelp

    Private Sub frmGusCoolerhelp_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        Call modPictCenter(Me)
        Call ChangeFontStyle(Me)
        Me.Text = modWordReading(gstrSubWordFile, 961)      'ガスクーラー設定のヘルプ
        lblHelp.Text = modWordReading(gstrSubWordFile, 962) & vbCrLf & vbCrLf _
            & modWordReading(gstrSubWordFile, 963) & vbCrLf & vbCrLf _
            & modWordReading(gstrSubWordFile, 964) & vbCrLf & vbCrLf _
            & modWordReading(gstrSubWordFile, 965)
        cmdOK.Text = modWordReading(gstrSubWordFile, 958)   'ＯＫ
    End Sub
End Class
End Namespace
