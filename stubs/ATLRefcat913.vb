' Stand-in for the outside library ATLRefcat913 (not available here): to be filled.
Imports System.ComponentModel
Namespace ATLRefcat913
    Public Class ATLRefcat : End Class
End Namespace
