Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Namespace DraviDor
''' <summary>
''' Displays one message whose text is read when the form loads, after the form's fonts are
''' adjusted, and closes when Command1 is clicked.
''' </summary>
Friend Class frmExpiration
    Inherits System.Windows.Forms.Form
    Private Ret As Integer
	
	''' <summary>
	''' Closing here raises FormClosed, whose handler below does nothing.
	''' </summary>
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click

		Me.Close()

	End Sub
	
	Private Sub frmExpiration_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		'Windowsフォント対応（フォームロード）
		Common.basCommon.ChangeFontStyle(Me)
		' Caption 16 comes from the edition's caption file and shows "..." if it cannot be read.
		Label1.Text = Common.basWord.CaptionDRAVIDOR(CShort(16))

	End Sub
	
	''' <summary>
	''' Nothing is saved or released when the form closes, whether through Command1 or any other
	''' way.
	''' </summary>
	Private Sub frmExpiration_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

	End Sub
End Class
End Namespace
