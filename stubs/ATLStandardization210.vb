' Stand-in for the outside library ATLStandardization210 (not available here): to be filled.
Imports System.ComponentModel
Namespace ATLStandardization210
    Public Class UnitConversion : End Class
    Public Class Number : End Class
    Public Class Thermodynamics : End Class
End Namespace
