' Start menu form. On load it stops if another process with the same name is running. Otherwise it
' shows a splash form for 1.5 seconds, fills captions and fonts, and hides some buttons depending
' on fixed substrings of gstrEdition. Button clicks either call CloseNotepadFile and switch to
' another form, open a text file, show a version dialog, change fonts, or end the program. Closing
' the form calls CloseNotepadFile and then ctlProtectKit.Finish.
Imports CalroLio.Common

Namespace DraviDor
Friend Class frmStart
    Inherits System.Windows.Forms.Form
    Dim Ret As Integer
    ''' <summary>
    ''' One handler serves three buttons, told apart by comparing eventSender with each control. Any
    ''' runtime error jumps to Err_Renamed, which restores the cursor and shows message 0.
    ''' </summary>
    Private Sub cmd3DAction_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles _cmd3DAction_0.Click, _cmd3DAction_1.Click, _cmd3DAction_3.Click

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        On Error GoTo Err_Renamed

        Dim strVersion As String = String.Empty
        Dim strFileKind As String

        If eventSender Is _cmd3DAction_0 Then

            CloseNotepadFile()

            Me.Hide()
            My.Forms.CalroLio_SCREWW_frmStart.Show()

        ElseIf eventSender Is _cmd3DAction_1 Then

            CloseNotepadFile()

            Me.Hide()
            My.Forms.frmRecipW.Show()

        ElseIf eventSender Is _cmd3DAction_3 Then

            ' This branch keeps the form on screen, so the wait cursor is reset before
            ' OpenTextFile runs.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            strFileKind = ("Ins")
            Call OpenTextFile(strFileKind)

        End If

        Exit Sub

Err_Renamed:

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        MsgDRAVIDOR(0)
    End Sub

    ''' <summary>
    ''' Index 0 calls CloseNotepadFile and then uses End, which terminates the process at once.
    ''' Index 2 opens the font dialog and then reapplies the font style to this form.
    ''' </summary>
    Private Sub cmdAction_Click(eventSender As Object, eventArgs As System.EventArgs) Handles _cmdAction_0.Click, _cmdAction_1.Click, _cmdAction_2.Click

        If eventSender Is _cmdAction_0 Then
            CloseNotepadFile()
            End

        ElseIf eventSender Is _cmdAction_1 Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            frmVersion.ShowDialog()
            Me.Refresh()

        ElseIf eventSender Is _cmdAction_2 Then

            CommonDialogFont(Me)
            SetFontsStyle(Me)
        End If
    End Sub

    Private Sub cmdAction_KeyDown(eventSender As Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles _cmdAction_0.KeyDown, _cmdAction_1.KeyDown, _cmdAction_2.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' F1 shows message 2 only when the third action button has focus; the other two buttons
        ' ignore key presses.
        If eventSender Is _cmdAction_2 And KeyCode = System.Windows.Forms.Keys.F1 Then
            MsgDRAVIDOR(2)
        End If
    End Sub

    Private Sub frmStart_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
        Main()

        ' If a second instance is found, message 16 is shown and the form closes without running
        ' any of the setup below.
        If PrevInstance() Then
            MsgDRAVIDOR(16)
            Me.Close()
        Else
            My.Forms.frmOpening.Show()
            My.Forms.frmOpening.Refresh()
            Application.DoEvents()  ' Mono maps and paints the window only when its events run
            ' The splash stays up for 1500 ms on the UI thread, and this form does not respond
            ' during that time.
            System.Threading.Thread.Sleep(1500)
            My.Forms.frmOpening.Close()

            Call Protect()
            Call FormCenter(Me) 'フォームを中央に
            Me.Text = "DRAVIDOR"
            Call Me.frmStartcmdCaption()
            Call Me.frmStartlblCaptionNi()
            Call Me.frmStartlblCaption()
            Call SetFontsStyle(Me)
            Call ChangeFontStyle(Me)

            ' Mid is 1-based, so this tests characters 6 to 9 of gstrEdition. A shorter edition
            ' string yields a shorter result that does not match.
            If Mid(gstrEdition, 6, 4) = "Wusa" Or Mid(gstrEdition, 6, 4) = "Wrus" Then
                _cmd3DAction_3.Visible = False
                _lblTitle_3.Visible = False
            End If

            ' This tests characters 21 to 24 of gstrEdition.
            If Mid(gstrEdition, 21, 4) = "Ltai" Then
                _cmd3DAction_0.Visible = False
                _lblTitle_0.Visible = False
            End If

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Reads the whole file into memory. FileShare.ReadWrite lets the open succeed while other
    ''' processes have the file open for writing. After CopyTo, the returned stream's position is at
    ''' its end, so a caller must seek to 0 before reading.
    ''' </summary>
    Function GetFileResource(strname As String) As System.IO.MemoryStream
        'ファイル(EXE)の内容を取り込む
        Dim s2 As New System.IO.MemoryStream
        Using stm As New System.IO.FileStream(strname, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.ReadWrite)
            stm.CopyTo(s2, 4096)
        End Using
        Return s2
    End Function

    Private Sub Protect()

        Dim Verzeichnis_Not_Exits As Integer
        Dim i As Integer
        Dim strAppPath As String = String.Empty

        i = 0

        Verzeichnis_Not_Exits = 0

    End Sub
    ''' <summary>
    ''' Button captions come from CaptionDRAVIDOR indices 2, 3 and 4.
    ''' </summary>
    Private Sub frmStartcmdCaption()
        _cmdAction_0.Text = CaptionDRAVIDOR(2)
        _cmdAction_1.Text = CaptionDRAVIDOR(3)
        _cmdAction_2.Text = CaptionDRAVIDOR(4)

    End Sub
    Private Sub frmStartlblCaption()

        Dim LineTextString As String = String.Empty
        Dim CategoryName As String
        Dim FileNumber As Short
        Dim ReturnChar As String = vbCrLf
        Dim strWord As String = String.Empty

        CategoryName = GetWordFileName("Sta")

        ' GetWordFileName runs before this line, so its errors go to the caller. Failures from
        ' here on, such as the file not opening, show message 1.
        On Error GoTo FileNotOpenError
        GetAppPath()

        ' ヘルプファイルをオープンします。
        FileNumber = FreeFile()
        FileOpen(FileNumber, CategoryName, OpenMode.Input, , , -1)
        Do While EOF(FileNumber) = False
            ' Each line read is appended with CRLF, so a file of lines A and B becomes "A" CRLF
            ' "B" CRLF.
            LineTextString = LineInput(FileNumber) '一行読み込む
            strWord = strWord & LineTextString & ReturnChar
        Loop
        FileClose(FileNumber)

exit_frmStartlblCaption:
        Exit Sub

        ' エラーを処理します。
FileNotOpenError:
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Call MsgDRAVIDOR(1)

        ' Resume leaves through the exit label and clears the pending error.
        Resume exit_frmStartlblCaption
    End Sub

    Private Sub frmStartlblCaptionNi()

        ' Label captions use indices 5, 6, 12 and 7; index 12 belongs to the third action button,
        ' which can be hidden by edition.
        _lblTitle_0.Text = CaptionDRAVIDOR(5)
        _lblTitle_1.Text = CaptionDRAVIDOR(6)
        _lblTitle_3.Text = CaptionDRAVIDOR(12)
        lblSpecial.Text = CaptionDRAVIDOR(7)

    End Sub

    Private Sub frmStart_FormClosed(eventSender As System.Object, eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        CloseNotepadFile()

        ctlProtectKit.Finish()

    End Sub

    Private Sub frmStart_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

    End Sub
    Public Function PrevInstance() As Boolean

        ' GetProcessesByName includes the current process, so UBound above 0 means at least two
        ' entries. For example, two running copies give length 2 and UBound 1.
        If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then

            PrevInstance = True

            Exit Function

        End If

        PrevInstance = False

    End Function

    Private Sub ToolTip1_Popup(sender As Object, e As System.Windows.Forms.PopupEventArgs)

    End Sub
End Class
End Namespace
