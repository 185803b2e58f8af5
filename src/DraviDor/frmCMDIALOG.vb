' On load, the dialog form applies the shared Windows font handling to itself and then sets its
' position through FormLeftKou.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Namespace DraviDor
Friend Class frmCMDIALOG
    Inherits System.Windows.Forms.Form
	
	Private Sub frmCMDIALOG_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		'Windowsフォント対応（フォームロード）
		Common.basCommon.ChangeFontStyle(Me)
		'位置情報からフォームの表示位置を設定
		Call FormLeftKou(Me)
	End Sub
End Class
End Namespace
