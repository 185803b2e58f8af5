' Stand-in for the outside library MSFlexGrid (not available here): to be filled.
Imports System.ComponentModel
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
