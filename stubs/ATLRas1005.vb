' Stand-in for the outside library ATLRas1005 (not available here): to be filled.
Imports System.ComponentModel
Namespace ATLRas1005
    Public Class Ras1 : End Class
    Public Class Ras2 : End Class
    Public Class Ras3 : End Class
End Namespace
