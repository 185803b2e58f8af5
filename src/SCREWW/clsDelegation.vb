' On focus, gives an empty text box one space and then selects all its text.
Namespace SCREWW
<System.Runtime.InteropServices.ProgId("clsDelegation_NET.clsDelegation")> Public Class clsDelegation

    Public Sub OnGotFocus(ByRef act As System.Windows.Forms.TextBox)
        With act
            If .Text = "" Then .Text = " "
            .SelectAll()
        End With
    End Sub


End Class
End Namespace
