' Stand-in for one member of Mono's Visual Basic runtime that fails here: FileSystem.ChDrive throws for a
' path without a drive letter, while a Unix file system has one root and no drive to change to.
Public Module VisualBasicRuntime
    Public Sub ChDrive(ByVal Drive As String)
        If Drive <> "" AndAlso Drive.Chars(0) <> "/"c Then FileSystem.ChDrive(Drive)
    End Sub
End Module
