' Shows a version dialog. On load it shows a wait cursor, calls FormLeftOtu with frmStart and this
' form, and fills the captions from CaptionDRAVIDOR lookups and GetVersionNumber. It then loads
' the text box from the file GetWordFileName("Ver") returns, and applies font styling. Button 0
' closes the form and button 1 passes "His" to OpenTextFile.
Option Strict Off
Option Explicit On

Imports CalroLio.DraviDor.basPicture
Imports CalroLio.Common.basCommon
Imports CalroLio.Common.basWord
Imports CalroLio.Common.basGlobal
Namespace DraviDor
Friend Class frmVersion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both buttons share this handler and the sender picks the action, so a new button index needs
    ''' its own branch.
    ''' </summary>
    Private Sub cmdVer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdVer_0.Click, _cmdVer_1.Click
        If eventSender Is _cmdVer_0 Then
            Call Me.Close()

        ElseIf eventSender Is _cmdVer_1 Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            Call OpenTextFile("His")

        End If

    End Sub

    Private Sub frmVersion_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' The wait cursor lasts for the whole load; the file reader's error path also restores the
        ' default cursor before its message box.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Call FormLeftOtu(frmStart, Me)

        Me.Text = CaptionDRAVIDOR(0)

        Call frmVersioncmdCaption()

        Call frmVersionlblCaption()

        Call frmVersiontxtText()


        Call SetFontsStyle(Me)

        Call ChangeFontStyle(Me)

        ' Matching the form's back color makes the version text look like part of the form rather
        ' than an input field.
        txtVer.BackColor = Me.BackColor

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub


    Private Sub frmVersioncmdCaption()

        _cmdVer_0.Text = CaptionDRAVIDOR(10)

    End Sub


    Private Sub frmVersionlblCaption()

        _lblVer_0.Text = "DRAVIDOR " & GetVersionNumber()
        _lblVer_1.Text = CaptionDRAVIDOR(11)
        _lblVer_2.Text = "2015-3-31"
        _lblVer_3.Text = CaptionDRAVIDOR(14)

    End Sub

    Private Sub frmVersiontxtText()

        Dim fileVer As String = System.String.Empty
        Dim strFileName As String = GetWordFileName("Ver")
        Dim strLine As String
        Dim intFileNum As Short

        Dim strWork As String


        ' Any open or read failure jumps to Err_txtVer, which shows message 1 and leaves
        ' txtVer.Text unset.
        On Error GoTo Err_txtVer
        GetAppPath()
        intFileNum = FreeFile()
        FileOpen(intFileNum, strFileName, OpenMode.Input)
        Do Until EOF(intFileNum)
            strLine = LineInput(intFileNum)
            ' Each line gets vbCrLf, and two more follow below, so lines "A" and "B" give "A",
            ' break, "B", then three breaks.
            fileVer = fileVer & strLine & vbCrLf
        Loop
        FileClose(intFileNum)
        strWork = fileVer & vbCrLf
        strWork = strWork & vbCrLf
        txtVer.Text = strWork

Exit_txtVer:
        Exit Sub
Err_txtVer:

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Call MsgDRAVIDOR(1)
        Resume Exit_txtVer

    End Sub

    Private Sub imgVer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _imgVer_1.Click, _imgVer_0.Click
        If eventSender Is _imgVer_1 Then
            ' The message box appears only for image 1, when gstrEdition starts with "Eusa" and
            ' gblnFlgRetrieve is True.
            If Mid(gstrEdition, 1, 4) = "Eusa" Then
                If gblnFlgRetrieve Then
                    MsgBox("Made in Japan", , "#")
                End If
            End If
        End If
    End Sub

    Private Sub txtVer_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtVer.Enter

    End Sub

    Private Sub txtVer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVer.TextChanged

    End Sub

    Private Sub _lblVer_0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _lblVer_0.Click

    End Sub
End Class
End Namespace
