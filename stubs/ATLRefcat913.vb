' Stand-in for the outside library ATLRefcat913 (not available here): the refrigerant list and saturation and
' gas properties in °C and kgf/cm2 abs, computed by the plain model in RefProps.vb, with or without Refprop mode.
Namespace ATLRefcat913
    Public Class ATLRefcat
        ' Refprop を使う (True) か、その版 (601, 700, 800)。モデルはどの版でも同じ値を返す
        Public Property FlgRefprop As Boolean
        Public Property intRefpropVer As Short

        ''' 冷媒名のタブ区切り一覧 (Refprop 時は Refprop の名前)
        Public Function ZList() As String
            If FlgRefprop Then Return ZList_Refprop()
            Return Join(Names(), vbTab)
        End Function

        ''' Refprop の冷媒名一覧 (混合冷媒 R410A は Refprop の混合ファイル名)
        Public Function ZList_Refprop() As String
            Return Join(Names(), vbTab).Replace("R410A", "R410A.MIX")
        End Function

        Private Function Names() As String()
            Return Array.ConvertAll(RefProps.Table, Function(s As String) s.Split(" "c)(0))
        End Function

        ''' ZList の中の冷媒の位置 (0 から; 無ければ -1)
        Public Function GetComboBox_ListIndex(ByVal strRef As String) As Short
            Return Array.IndexOf(ZList().Split(ControlChars.Tab), strRef)
        End Function

        ''' 飽和圧力 kgf/cm2 abs (温度 °C)
        Public Function Zpres(ByVal strRef As String, ByVal dblT As Double) As Double
            Return RefProps.SatPres(strRef, dblT)
        End Function

        ''' 飽和温度 °C (圧力 kgf/cm2 abs)
        Public Function Ztemp(ByVal strRef As String, ByVal dblP As Double) As Double
            Return RefProps.SatTemp(strRef, dblP)
        End Function

        ''' 蒸気の比体積 m3/kg
        Public Function Zsvol(ByVal strRef As String, ByVal dblT As Double, ByVal dblP As Double) As Double
            Return RefProps.SpecificVolume(strRef, dblT, dblP)
        End Function

        ''' 断熱指数 κ (0 °C の蒸気; 機種系列によらない)
        Public Function Akappa(ByVal strRef As String, ByVal strSeri As String) As Double
            Return RefProps.Kappa(strRef, 0)
        End Function

        ''' 超臨界域 (CO2) の比エンタルピー kcal/kg
        Public Function ZSuperCriticalent(ByVal strRef As String, ByVal dblT As Double, ByVal dblP As Double) As Double
            Return RefProps.VaporEnthalpy(strRef, dblT, dblP)
        End Function
    End Class
End Namespace
