' Stand-in for the outside library ProtectKit (not available here): to be filled.
Imports System.ComponentModel
Namespace Newtone.ProtectKit.Win
    Public Class PasswordProtect : Inherits Component : End Class
End Namespace
