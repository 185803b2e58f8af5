' Stand-in for the outside library Newtone.ProtectKit.Win (PasswordProtect), which cannot be had here:
' it sits on the launcher and only Finish is called; it checks nothing and grants nothing.
Imports System.ComponentModel
Namespace Newtone.ProtectKit.Win
    Public Class PasswordProtect : Inherits Component
        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub Finish()
        End Sub
    End Class
End Namespace
