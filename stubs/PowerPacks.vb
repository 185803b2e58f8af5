' Stand-in for the outside library PowerPacks (not available here): to be filled.
Imports System.ComponentModel
Namespace Microsoft.VisualBasic.PowerPacks
    Public Class ShapeContainer : Inherits Control : End Class
    Public Class Shape : Inherits Component : End Class
    Public Class LineShape : Inherits Shape
 Public Event Click As EventHandler
 End Class
End Namespace
