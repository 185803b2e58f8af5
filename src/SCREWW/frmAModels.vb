' On load, the form is centred and restyled, and the grid font is set larger than the shared data
' size. The copy button reads every grid cell into one string, tab-separated with CRLF after each
' row, and places it on the clipboard.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports CalroLio.Common
Namespace SCREWW
Partial Friend Class frmAModels
	Inherits System.Windows.Forms.Form

    Private Sub cmdCopy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopy.Click
        Dim intRow As Short
        Dim intCol As Short
        Dim strClip As String = String.Empty
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        With Me.grdAModels
            For intRow = 0 To .Rows - 1
                ' The grid gives cell text through its current Row and Col, so both are set before
                ' .text is read.
                .Row = intRow
                For intCol = 0 To .Cols - 1
                    .Col = intCol
                    ' Cells after the first get a leading tab, so fields are tab-separated.
                    strClip = strClip & If(intCol = 0, "", vbTab) & .text
                Next
                ' Every row, the last included, ends with CRLF, so a 2×3 grid gives two lines of
                ' three fields each.
                strClip = strClip & vbCrLf
            Next
        End With
        'Clipboardにコピー
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(strClip)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

	
	Private Sub frmAModels_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Call FormCenter(Me)
		Call ChangeFontStyle(Me)
		
		' Grid text is two larger than the shared data font size.
		Me.grdAModels.FontSize = gsngFontDataSize + 2
		Me.cmdCopy.Text = WordCaption(106)
	End Sub
	
    Private Sub grdAModels_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAModels.Enter

    End Sub
End Class
End Namespace
