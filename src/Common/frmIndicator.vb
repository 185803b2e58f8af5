Option Strict Off
Option Explicit On
Namespace Common
''' <summary>
''' Progress window of GaugePercent (SCREWW and RecipW); the callers move pgbIndicator.
''' RecipW sets mblnFlgRS before showing it, so only then the stop button is there; its click is
''' read by RecipW's GaugePercent after DoEvents as the stop request.
''' </summary>
Friend Class frmIndicator
    Inherits System.Windows.Forms.Form

    Public mblnFlgRS As Boolean  'フラグ 中止ボタンあり(RecipW)

    Private Sub frmIndicator_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call basCommon.ChangeFontStyle(Me)
        cmdStop.Text = basWord.CaptionDRAVIDOR(1)
        cmdStop.Visible = mblnFlgRS
        If Not mblnFlgRS Then
            ' SCREWW's GaugePercent adds 22 a step, up to 308; RecipW's stays below 100.
            pgbIndicator.Maximum = 330
            Me.ClientSize = New System.Drawing.Size(Me.ClientSize.Width, cmdStop.Top)
        End If
    End Sub

    Private Sub cmdStop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStop.Click
        '計算中止の要求
        RecipW.basGlobal.gblnIndiFlg = True
    End Sub
End Class
End Namespace
