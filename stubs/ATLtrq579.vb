' Stand-in for the outside library ATLtrq579 (not available here): shaft torque from power and speed, rotor GD2
' from the rotor size and material, and a torque intermediate pressure.
Imports ATLRas1005
Namespace ATLtrq579
    Public Class Ktrq
        ' トルク kgf·m = 974 × kW / rpm; GD2 kgf·m2 = 2 ロータ (充実率 0.5) の質量 × D^2 / 2
        Public Sub C_T(ByVal strEdition As String, ByVal strRef As String, ByVal strSeri As String, ByVal strModel As String, ByVal dblRpm As Double,
                       ByVal strSpeedReg As String, ByVal dblPs As Double, ByVal dblPd As Double, ByVal dblPm As Double, ByVal dblKw As Double,
                       ByVal strMaterial As String, ByRef dblTorque As Double, ByRef dblGD2 As Double, ByRef intStatus As Short, ByRef strMessage As String)
            Dim dblD As Double = DiamMM(strModel) / 1000
            Dim dblMass As Double = 2 * If(strMaterial = "SCM", 7850, 7100) * Math.PI / 4 * dblD ^ 3 * LD(Mid(strModel & " ", 4, 6)) * 0.5
            dblTorque = If(dblRpm > 0, 974 * dblKw / dblRpm, 0)
            dblGD2 = dblMass * dblD ^ 2 / 2
            intStatus = 0 : strMessage = ""
        End Sub

        ' トルク計算用の中間圧力 (幾何平均)
        Public Function C_im(ByVal strRef As String, ByVal strModelL As String, ByVal strModelH As String, ByVal dblRpm As Double, ByVal dblPs As Double, ByVal dblPd As Double) As Double
            Return Math.Sqrt(dblPs * dblPd)
        End Function
    End Class
End Namespace
