Imports System.ComponentModel
Namespace Microsoft.VisualBasic.PowerPacks
    Public Class ShapeContainer : Inherits Control : End Class
    Public Class Shape : Inherits Component : End Class
    Public Class LineShape : Inherits Shape
 Public Event Click As EventHandler
 End Class
End Namespace
Namespace Microsoft.VisualBasic.PowerPacks.Printing
    Public Class PrintForm : Inherits Component : End Class
End Namespace
Namespace Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
    Public Class Printer : End Class
End Namespace
Namespace AxMSFlexGridLib
    Public Class AxMSFlexGrid : Inherits Control
 Public Event ClickEvent As EventHandler
 Public Event DblClick As EventHandler
 Public Event KeyDownEvent(ByVal sender As Object, ByVal e As DMSFlexGridEvents_KeyDownEvent)
 Public Event MouseDownEvent(ByVal sender As Object, ByVal e As DMSFlexGridEvents_MouseDownEvent)
 End Class
    Public Class DMSFlexGridEvents_KeyDownEvent : End Class
    Public Class DMSFlexGridEvents_MouseDownEvent : End Class
End Namespace
Namespace AxComctlLib
    Public Class AxTreeView : Inherits Control : End Class
    Public Class AxImageList : Inherits Control : End Class
    Public Class AxProgressBar : Inherits Control : End Class
    Public Class ITreeViewEvents_OLEDragOverEvent : End Class
End Namespace
Namespace ComctlLib
    Public Class Node : End Class
End Namespace
Namespace Newtone.ProtectKit.Win
    Public Class PasswordProtect : Inherits Component : End Class
End Namespace
Namespace ATLStandardization210
    Public Class UnitConversion : End Class
    Public Class Number : End Class
    Public Class Thermodynamics : End Class
End Namespace
Namespace ATLRefcat913
    Public Class ATLRefcat : End Class
End Namespace
Namespace ATLNeji1753
    Public Class Neji1 : End Class
    Public Class Neji2 : End Class
    Public Class Neji3 : End Class
End Namespace
Namespace ATLRas1005
    Public Class Ras1 : End Class
    Public Class Ras2 : End Class
    Public Class Ras3 : End Class
End Namespace
Namespace ATLtrq579
    Public Class Ktrq : End Class
End Namespace
Namespace ATLRar1071
    Public Class Rar1 : End Class
    Public Class Rar2 : End Class
    Public Class Rar3 : End Class
    Public Class Rar4 : End Class
    Public Class Rar5 : End Class
End Namespace
