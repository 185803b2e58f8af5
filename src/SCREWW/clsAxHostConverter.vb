' Inherits AxHost only to reach its protected shared image converter, exposing it as
' ImageToPictureDisp for OLE picture objects.
Namespace SCREWW
Public Class clsAxHostConverter
    Inherits System.Windows.Forms.AxHost

    Private Sub New()
        MyBase.New("")
    End Sub

    Public Shared Function ImageToPictureDisp(ByVal image As System.Drawing.Image) As Object
        Return GetIPictureDispFromPicture(image)
    End Function

End Class
End Namespace
