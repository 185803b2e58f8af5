' Stand-in for the outside library ATLNeji1753 (not available here): to be filled.
Imports System.ComponentModel
Namespace ATLNeji1753
    Public Class Neji1 : End Class
    Public Class Neji2 : End Class
    Public Class Neji3 : End Class
End Namespace
