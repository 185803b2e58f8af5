' Stand-in for the outside library PowerPacks.Printing (not available here): to be filled.
Imports System.ComponentModel
Namespace Microsoft.VisualBasic.PowerPacks.Printing
    Public Class PrintForm : Inherits Component : End Class
End Namespace
Namespace Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
    Public Class Printer : End Class
End Namespace
