' Stand-in for the outside library Comctl (not available here): to be filled.
Imports System.ComponentModel
Namespace AxComctlLib
    Public Class AxTreeView : Inherits Control : End Class
    Public Class AxImageList : Inherits Control : End Class
    Public Class AxProgressBar : Inherits Control : End Class
    Public Class ITreeViewEvents_OLEDragOverEvent : End Class
End Namespace
Namespace ComctlLib
    Public Class Node : End Class
End Namespace
