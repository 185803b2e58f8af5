' Stand-in for Windows Notepad (notepad.exe), which cannot be had here: the program's
' Shell("notepad.exe <file>") starts this beside the program; it shows the text file in a window.
Friend Module Notepad
    Sub Main(ByVal args() As String)
        Dim frm As New System.Windows.Forms.Form With {.Text = args(0) & " - Notepad", .Width = 640, .Height = 480}
        frm.Controls.Add(New System.Windows.Forms.TextBox With {.Multiline = True, .ScrollBars = System.Windows.Forms.ScrollBars.Vertical,
            .Dock = System.Windows.Forms.DockStyle.Fill, .Text = System.IO.File.ReadAllText(args(0))})
        System.Windows.Forms.Application.Run(frm)
    End Sub
End Module
