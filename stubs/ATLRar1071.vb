' Stand-in for the outside library ATLRar1071 (not available here): to be filled.
Imports System.ComponentModel
Namespace ATLRar1071
    Public Class Rar1 : End Class
    Public Class Rar2 : End Class
    Public Class Rar3 : End Class
    Public Class Rar4 : End Class
    Public Class Rar5 : End Class
End Namespace
