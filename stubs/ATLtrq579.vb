' Stand-in for the outside library ATLtrq579 (not available here): to be filled.
Imports System.ComponentModel
Namespace ATLtrq579
    Public Class Ktrq : End Class
End Namespace
