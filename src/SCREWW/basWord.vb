Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports CalroLio.Common.basGlobal
Imports CalroLio.Common.basCommon

Namespace SCREWW
Module basWord

    ''' <summary>
    ''' Matched against the first four characters of a line. The title text starts at character 6.
    ''' </summary>
    Private Const mcstrDLGTITLE As String = "TIT:"  'Dialog Title
    ''' <summary>
    ''' These values are the cases GetFileName selects on, so each must match a case there exactly.
    ''' </summary>
    Private Const mcstrHELP As String = "Help"      'Helo Screen
    Private Const mcstrINST As String = "Inst"      'Switch Instruction (Text)
    Private Const mcstrWARN As String = "Warn"      'Warning Item
    Private Const mcstrITEM As String = "Item"      'Display Item Name
    Private Const mcstrSTAR As String = "Star"      'Start Messenge
    Private Const mcstrNOTE As String = "Note"      'Notice
    Private Const mcstrCAPT As String = "Capt"      'Caption
    Private Const mcstrPRIN As String = "Prin"      'Print Header
    Private Const mcstrHIST As String = "Hist"      'Switch Release History

    '****************************************************
    '   GetString()
    '   Arguments   Type & Name         Meaning
    '   Return value String
    '               aintNum-IN          Request of message
    '               astrActualArg (Arguments of Function)
    '                   astrObj-IN      File key
    '   Outline : Give an Argument to Function to get
    '             Instruction Text.
    '  Record ('97.8.14)
    '****************************************************
    Function GetString(ByRef aintNum As Short, ByRef astrObj As String) As String
        Dim strString As String = String.Empty
        Dim intFreeFile As Short
        Dim strKeyNum, strFileName As String

        '   Dimension
        '   Program
        '       ' Set a Front 4 Figures of Argument to variant named strKeyNum
        strKeyNum = ProcessNumber(aintNum)

        '       ' Set a File Name to variant named FileName
        strFileName = GetFileName(astrObj)

        ' This is set after the key and the name are built. Neither of those steps reads a file.
        On Error GoTo EROUT

        'Get Full Path
        GetAppPath()

        'Get free file number
        intFreeFile = FreeFile()

        'Open file
        FileOpen(intFreeFile, strFileName, OpenMode.Input)

        '       ' Search Key
        Do While Not EOF(intFreeFile)
            ' Reading...
            strString = LineInput(intFreeFile)

            ' If Key Found Exit From the Loop
            If Left(strString, 4) = Left(strKeyNum, 4) Then
                ' The first line whose first four characters equal the key ends the search. Text
                ' is taken from character 6, so "007: Flow" gives "Flow".
                Exit Do
            End If
        Loop

        'Close file
        FileClose(intFreeFile)

        '       ' If Key Not Found Error Occured
        If Left(strString, 4) <> Left(strKeyNum, 4) Then
            ' Reached only without a match. strString then holds the file's last line, or is empty
            ' for an empty file.
            Error Err.Number
        Else
            ' Take Off  Front 4+1 Figures
            GetString = Mid(strString, 6, Len(strString))
        End If

        'Destination of jump in the case of a file error
LERROR:
        Exit Function

EROUT:  '   Jump Code for VBA Error ##
        ' Any caught error returns "?", which callers cannot tell apart from a stored "?".
        GetString = "?"
        Resume LERROR
    End Function

    '****************************************************
    '   MsgHelp( alngHelpNo )   ' Retrieve Message
    '   Arguments   Type & Name         Meaning
    '   Function    alngHelpNo(Integer) Request No of Msg
    '   Outline : Get Message from Help File and Display
    '             / L2        '97.4.1
    '****************************************************
    Public Sub MsgHelp(ByRef aintHelpNo As Short)

        Dim blnNMatchEOF As Boolean     '   No Match Found but EOF
        Dim intFreeFile As Short        '   FileNo
        ' The pointer is saved so it can be put back after the box. It is switched to the default
        ' while the box is shown.
        Dim curcsr As System.Windows.Forms.Cursor       '   Cursor
        Dim strHeader, strString, strFileName, strKeyNum, strKey2nd As String
        Dim strOneLine As String

        '   Initialize
        strHeader = String.Empty
        strString = String.Empty

        '       ' Save Cursor Styl
        curcsr = System.Windows.Forms.Cursor.Current
        '       ' Change to Default PP5526 --<
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        '       ' Set a Front 4 Figures to variant named strKeyNum
        strKeyNum = ProcessNumber(aintHelpNo)
        '       ' Set a Front 4 Figures of Next Key to variant named strKey2nd
        strKey2nd = ProcessNumber(aintHelpNo + 1)

        '       ' Set a File Name to variant named FileName
        '       ' Select Case
        '       ' Key (Language Code)
        '               ' (Japanese)
        Select Case Mid(gstrEdition, 6, 4)
            ' Only the Japanese edition reads a help file. The other two editions never open one.
            Case "Wjpn"
                strFileName = GetFileName(mcstrHELP)

                '           ' Other
                '   Procedure ID:M2     '98.7.31
            Case "Wusa", "Wrus"
                'Check Language
                If Mid(gstrEdition, 1, 4) = "Ejpn" Then
                    ' This is built only when Mid(gstrEdition, 1, 4) is "Ejpn". The jump lands at
                    ' the display step, so the text is still shown only when gblnFlgRetrieve is
                    ' set.
                    strString = "File not found"
                    strHeader = "Screw Performance - Help"
                    GoTo LERROR
                End If
                'Jump out from this module
                System.Windows.Forms.Cursor.Current = curcsr
                Exit Sub
            Case Else
                System.Windows.Forms.Cursor.Current = curcsr
                Exit Sub
        End Select

        '       ' Preset of Variants
        blnNMatchEOF = False

        'Error handling
        On Error GoTo EROUT        '98.7.31

        'Get full path
        GetAppPath()

        'Get free file number
        intFreeFile = FreeFile()

        'Open Help file
        FileOpen(intFreeFile, strFileName, OpenMode.Input)

        Do While Not EOF(intFreeFile)

            ' Reading...
            strOneLine = LineInput(intFreeFile)

            '       ' Title Line
            ' IF   ' Dialog Title Line
            If Left(strOneLine, 4) = mcstrDLGTITLE Then
                ' Take Off Front 4+1(:) Figures
                strHeader = Mid(strOneLine, 6, Len(strOneLine))
            End If

            '       ' After Match Found
            '           ' Collect lines until the next key
            If blnNMatchEOF Then

                ' If reach at next key, exit loop
                If Left(strOneLine, 4) = Left(strKey2nd, 4) Then
                    ' The block ends at the line keyed by the next number. Help 12 collects from
                    ' after "012:" up to "013:", and if that next key is absent, collection runs
                    ' on to the end of the file.
                    Exit Do
                End If

                ' Title lines are tested on every line. A "TIT:" line inside the block both
                ' replaces the header and is appended here. Each collected line ends with vbCrLf.
                strString = strString + strOneLine + vbCrLf
            End If

            '       ' When Match Found
            '           ' Note the front 4 figures are used
            'IF   ' Equal X
            '   ' Set Flag
            If Left(strOneLine, 4) = Left(strKeyNum, 4) Then
                ' This is set after the collect step, so the key line itself is not added to the
                ' text, only the lines below it.
                blnNMatchEOF = True
            End If

        Loop

        'Close file
        FileClose(intFreeFile)

        '       ' If no match signal a file error
        If blnNMatchEOF = False Then
            Error Err.Number
        End If

        'Destination of jump in the case of a file error
LERROR:

        '       ' Help Box Display
        If gblnFlgRetrieve Then
            ' The cursor is restored whether or not the box is shown.
            MsgBox(strString, , strHeader)
        End If

        'Reset Cursor
        System.Windows.Forms.Cursor.Current = curcsr
        Exit Sub

EROUT:  'Jump Code for VBA Error ##
        ' On any error the body becomes "......", while the header keeps any title already read.
        strString = "......"
        Resume LERROR
    End Sub

    '****************************************************
    '   MsgNote( alngNoteNo )   ' Retrieve Message
    '   Arguments   Type & Name         Meaning
    '   Function    aintNoteNo(Integer)  Request No of Msg
    '   Outline : Get Message from Help File and Display
    '             / L2        '97.4.1
    '****************************************************
    Public Sub MsgNote(ByRef aintNoteNo As Short)

        Dim ccsr As Cursor       '   Cursor
        Dim strFileName, strWord, strHeader, strKeyNum, strString As String
        Dim intFreeFile As Short        '   FileNo

        '   Initialize
        strHeader = String.Empty
        strString = String.Empty

        '   Procedure ID:M1     '98.7.31
        ccsr = Cursor.Current
        Cursor.Current = System.Windows.Forms.Cursors.Default
        'Sound Chime Ring at Displaying Warning
        If gstrFlgBeep = "Y" Then
            ' The beep sounds before the lookup, and it sounds even when gblnFlgRetrieve
            ' suppresses the box.
            Beep()
        End If

        '       ' Set a Front 4 Figures to variant named strKeyNum
        strKeyNum = ProcessNumber(aintNoteNo)

        '       ' Set a File Name to variant named FileName
        strFileName = GetFileName(mcstrNOTE)

        On Error GoTo EROUT        '98.7.31

        'Get full path
        GetAppPath()

        'Get free file number
        intFreeFile = FreeFile()

        'Open Word file
        FileOpen(intFreeFile, strFileName, OpenMode.Input)

        Do While Not EOF(intFreeFile)

            ' Reading...
            strString = LineInput(intFreeFile)

            '       ' Before Match no Find
            '           ' Select Case
            '               '   Key Check
            '                   '   IF  ' Title Line
            ' If Matched Exit From the Loop
            If Left(strString, 4) = Left(strKeyNum, 4) Then
                Exit Do

                '                   '   Else
                '                       '   Omit Procedure
            ElseIf Left(strString, 4) = mcstrDLGTITLE Then
                ' Only title lines above the key are seen, because the loop stops at the key. The
                ' last one wins, and the header stays empty if none come before it.
                strHeader = Mid(strString, 6, Len(strString))
            End If
        Loop

        'Close file
        FileClose(intFreeFile)

        '       ' If no match signal a file error
        If Left(strString, 4) <> Left(strKeyNum, 4) Then
            Error Err.Number
        Else
            ' Take Off (":"+ two letters space or three letters)+3 etc Figures
            strWord = Mid(strString, 6, Len(strString))
        End If

        'Destination of jump in the case of a file error
LERROR:

        '       ' Help Box Display
        If gblnFlgRetrieve Then
            MsgBox(strWord, MsgBoxStyle.Information, strHeader)
        End If

        'Reset Cursor to previous images
        Cursor.Current = ccsr
        Exit Sub

EROUT:  'Jump Code for VBA Error ##
        ' strWord gets no other value on this path, so it is set here before the display.
        strWord = "......"
        Resume LERROR
    End Sub

    '****************************************************
    '   MsgWarning( alngWarningNo ) ' Retrieve Message
    '   Arguments   Type & Name         Meaning
    '   Function    aintWarningNum(Integer)  Request No of Msg
    '   Outline : Get Message from Help File and Display
    '             / L2        '97.4.1
    '****************************************************
    '97.3.3 's Change for Warning in Active Cell
    Public Sub MsgWarning(ByRef aintWarningNo As Short)

        Dim intFreeFile As Short        '   FileNo
        Dim ccsr As Cursor      '   Cursor style
        Dim strFileName, strHeader, strKeyNum, strString As String
        Dim strAKonmei, strTxtMsg As String
        Dim strInsertFlg As String

        '       ' Initialize
        strAKonmei = String.Empty
        strHeader = String.Empty
        strString = String.Empty

        '       ' Tuner Amp only Beep   (#16MR79  '98.5.8) (Start)
        ccsr = Cursor.Current
        Cursor.Current = System.Windows.Forms.Cursors.Default
        'Sound Chime Ring at Displaying Warning
        If gstrFlgBeep = "Y" Then
            Beep()
        End If
        '       ' Tuner Amp only Beep   (#16MR79  '98.5.8) (End)

        '       ' Set flag
        strInsertFlg = "N"

        '       ' Set a Front 4+1 Figures to variant named strKeyNum
        strKeyNum = ProcessNumber(aintWarningNo)

        '       ' Set a File Name to variant named FileName
        strFileName = GetFileName(mcstrWARN)

        On Error GoTo EROUT        '98.7.31

        'Get full path
        GetAppPath()

        'Get free file number
        intFreeFile = FreeFile()

        'Open file
        FileOpen(intFreeFile, strFileName, OpenMode.Input)

        ' A record holds the key, one separator, then text from character 6. A "#T#" at characters
        ' 6 to 8 marks it for the warning box, with text from character 10, so "015: #T# text"
        ' yields "text".
        Do While Not EOF(intFreeFile)

            ' Reading...
            strString = LineInput(intFreeFile)

            '       ' Before Match no Find
            '           ' Select Case
            '               '   Key Check
            '                   '   IF  ' Title Line

            ' If Match found exit from the loop
            If Left(strString, 4) = Left(strKeyNum, 4) Then
                Exit Do

                '                   '   Else
                '                       '   Omit Procedure
            ElseIf Left(strString, 4) = mcstrDLGTITLE Then
                ' Same rule as in MsgNote: only titles above the key count.
                strHeader = Mid(strString, 6, Len(strString))
            End If
        Loop

        'Close file
        FileClose(intFreeFile)

        '       ' If no match signal a file error
        If Left(strString, 4) <> Left(strKeyNum, 4) Then
            Error Err.Number
        Else

            '       ' Word File Record
            '           ' IF  ' #T# Code exist
            If Mid(strString, 6, 3) = "#T#" Then
                '               ' flag set
                strInsertFlg = "Y"
                ' Take off two(3) letter
                strTxtMsg = Mid(strString, 10, Len(strString))
                '           ' Else
            Else
                ' Take Off  (":"+ two(3) letters)+3 etc Figures
                strTxtMsg = Mid(strString, 6, Len(strString))
            End If
        End If

        'Destination of jump in the case of a file error
LERROR:

        '       ' Warning Record (If Over Write Exist)
        '           ' Select Case
        '               ' Insert Flag Set
        '                   '   Warning Text Get
        '           ' Select Case (If Insert flag is on)
        If strInsertFlg = "Y" Then

            ' Get Warning ID from specified Sheet
            '   Active Cell Analysis 97.4.28
            ' Select Case
            Select Case gintCycle
                ' Only cycles 1 and 2 (frmComp_1) and cycle 3 (frmSing_1) have a warning box. For
                ' any other cycle strAKonmei stays empty and nothing is written, so a "#T#"
                ' message is dropped.
                Case 1, 2
                    strAKonmei = frmComp_1.txtWarning.Text
                Case 3
                    strAKonmei = frmSing_1.txtWarning.Text
            End Select

            '       ' Check Old Message Exist or not or Cursor in Warning Box
            '           ' Set Warning Frame Text
            ' IF Warning Cell data exist
            '   Add New Warning After Old Warning
            If strAKonmei <> "" Then
                ' The line break goes in only when the box already has text, so entries are
                ' separated without a leading blank line.
                strTxtMsg = vbCrLf & strTxtMsg
            End If

            ' Select Case
            ' Warning Item Area Over Write
            Select Case gintCycle
                Case 1, 2
                    ' The insert path writes whether or not gblnFlgRetrieve is set. Only the
                    ' message box path checks it.
                    frmComp_1.txtWarning.Text = strAKonmei & strTxtMsg
                Case 3
                    frmSing_1.txtWarning.Text = strAKonmei & strTxtMsg
            End Select

        Else
            ' Retrieve Flag On
            If gblnFlgRetrieve Then
                MsgBox(strTxtMsg, MsgBoxStyle.Exclamation, strHeader)
            End If
        End If

        'Reset Cursor
        Cursor.Current = ccsr
        Exit Sub

EROUT:  'Jump Code for VBA Error ##
        ' strInsertFlg is still "N" on any error, so a failure shows "Error" in a message box
        ' instead of writing into the warning box.
        strTxtMsg = "Error"
        Resume LERROR
    End Sub

    '****************************************************
    '   WordItem( aintStrNo),(WordPrint) Global Call From Sub
    '   Arguments   Type & Name         Meaning
    '   Return      String  Retrieved String Response
    '               aintStrNo-IN    String No For Retrieving
    '                               Desired Word
    '   Record: 968.8.14    '96.7.22
    '****************************************************
    '97.3.17 : Take Back to Head of Word Pos
    '97.3.18 : Globalcall
    Public Function WordItem(ByRef aintStrNo As Short) As String
        ' Each call reopens the item file and scans it from the top.
        WordItem = GetString(aintStrNo, mcstrITEM)
    End Function

    Public Function WordCaption(ByRef argStrNo As Short) As String
        WordCaption = GetString(argStrNo, mcstrCAPT)
    End Function

    Public Function WordPrint(ByRef argStrNo As Short) As String
        WordPrint = GetString(argStrNo, mcstrPRIN)
    End Function

    '****************************************************
    '   frmStartWord() ' Retrieve Message
    '   Arguments   Type & Name         Meaning
    '   Return      STRING(Specified Start Message) '97.4.1
    '    aintBookName-IN Not Used(It Uses Fixed Data)
    '   Outline : Return the Words about the Book-The Start Image'
    '   Record: 1996.08.14
    '****************************************************
    '97.3.3 ' Fixed Argument
    '97.4.7 : Make Storagable
    Public Function frmStartWord() As String
        ' Returns the whole start file, with one vbCrLf after each line.
        frmStartWord = GetDocument(mcstrSTAR)
    End Function

    '****************************************************
    '   OpenWordFile()  'O36,37,39,40,41
    '   Arguments   Type & Name         Meaning
    '   Outline : Open Help File   '97.6.2
    '****************************************************
    '97.6.2 : For Compliation
    Public Sub OpenTextFile(ByVal aintNum As Short)

        ' Shell returns the process ID without waiting for Notepad's window, so the keys are sent
        ' only after that process is ready for input and has been brought to the front.
        Dim lngShell As Object
        Dim strFileName, strObj As String

        'Initialize of variables
        strObj = String.Empty

        '--------->
        'Make a Warning for Notice
        MsgNote(3)
        'Select Case
        '       ' 0: Switch Operation Method'96.3.14
        '       ' 3: Switch Release History
        Select Case aintNum
            ' Only 0 and 3 select a guide. Any other value leaves strObj empty, and GetFileName
            ' then returns an empty name.
            Case 0
                strObj = mcstrINST
            '   Procedure ID:M3     '98.8.7
            Case 3
                strObj = mcstrHIST
        End Select

        ' Notice 3 above is shown before any file is chosen. Shell raises an error only when
        ' notepad.exe itself cannot be started.
        On Error GoTo LERROR
        strFileName = GetFileName(strObj)
        'Get Full Path
        GetAppPath()

        'Set default Start System of Text
        lngShell = Shell("notepad.exe " + strFileName, AppWinStyle.NormalFocus)

        'Shift to notepad
        If lngShell IsNot Nothing Then
            System.Diagnostics.Process.GetProcessById(CInt(lngShell)).WaitForInputIdle()
            AppActivate(CInt(lngShell))
            SendKeys.SendWait("%EW")
        End If
        Exit Sub

LERROR:

        'File Not Exist Warning
        MsgWarning(72)
        ' Resume Next continues after the failing statement, so after warning 72 the remaining
        ' steps still run; the keys are sent only when notepad was started.
        Resume Next
    End Sub

    '****************************************************
    '   GetFileName( astrObject )
    '   Arguments   Type & Name         Meaning
    '   Return      STRING(Help File)   Fle Name with Extension
    '               astrObject-IN       OperationString(Method)
    '   Outline : Retrieve Specified File Name According
    '             to Lwnguage Option
    '   Record: 1996.08.17
    '****************************************************
    '97.2.18 : Change Warning file name
    '97.3.25 : Change of File Name
    '97.6.14 : Change of File Name
    Public Function GetFileName(ByRef astrObject As String) As String
        Dim strFileJapan, strFileUsa, strFileRus As String

        'Initialize of variables
        GetFileName = ""     '96.4.20 ((Japan), (US),(Russia))
        strFileJapan = ""    ' For return file name (AS Japan File Name),     97.5.7
        strFileUsa = ""      ' For return file name (AS United State File Name), 97.5.7
        strFileRus = ""      ' For return file name (AS Russia File Name),     97.5.7
        Select Case astrObject

            Case mcstrHELP        ' Help File
                strFileJapan = "shelpjp.dat"
                strFileUsa = "shelpus.dat"
                'english 980901
                strFileRus = "shelprus.dat"
            Case mcstrINST        ' Instruction Operation Text guide
                strFileJapan = "screwwjp.txt"
                strFileUsa = "screwwus.txt"
                'english 980901
                strFileRus = "screwwrus.txt"
            Case mcstrWARN        ' Warning Message file name
                strFileJapan = "swarnjp.dat"
                strFileUsa = "swarnus.dat"
                'english 980901
                strFileRus = "swarnrus.dat"
            Case mcstrITEM        ' Item Name file name
                strFileJapan = "sitemjp.dat"
                strFileUsa = "sitemus.dat"
                'english 980901
                strFileRus = "sitemrus.dat"
            Case mcstrSTAR        ' Start Screen Words
                strFileJapan = "sstarjp.dat"
                strFileUsa = "sstarus.dat"
                'english 980901
                strFileRus = "sstarrus.dat"
            Case mcstrNOTE        ' Notice Words
                strFileJapan = "snotejp.dat"
                strFileUsa = "snoteus.dat"
                'english 980901
                strFileRus = "snoterus.dat"
            Case mcstrCAPT        ' Caption Words
                strFileJapan = "scaptjp.dat"
                strFileUsa = "scaptus.dat"
                'english 980901
                strFileRus = "scaptrus.dat"
            Case mcstrPRIN        ' Printing Header Words
                strFileJapan = "sprinjp.dat"
                strFileUsa = "sprinus.dat"
                'english 980901
                strFileRus = "sprinrus.dat"
                '--->
            Case mcstrHIST        ' Release History Words
                strFileJapan = "shistjp.txt"
                strFileUsa = "shistus.txt"
                'english 980901
                strFileRus = "shistrus.txt"
                '---->
            Case "Seris"       'Series
                ' The booster flag takes priority over both region and cycle for series data.
                If gblnFlgBooster Then
                    strFileJapan = "sseriesb.dat"
                Else
                    strFileJapan = "sseriess.dat"
                    '98.9.9   Lusa is Cyber Version
                    If Mid(gstrEdition, 21, 4) = "Lusa" Then
                        '96.2.9 replaced to SA
                        strFileJapan = "sseriessusa.dat"
                    End If
                    ' Lusa and Leur are read from the same four characters, so at most one of
                    ' these overrides applies. The Leur file is skipped when characters 16 to 19
                    ' are "Umyk".
                    If Mid(gstrEdition, 21, 4) = "Leur" And Mid(gstrEdition, 16, 4) <> "Umyk" Then
                        strFileJapan = "sseriessME.dat"
                    End If
                    ' Cycle 2 replaces whatever name was chosen above, so the Lusa and Leur
                    ' variants have to be checked again inside this block.
                    If gintCycle = 2 Then
                        strFileJapan = "sseriesh.dat"
                        If Mid(gstrEdition, 21, 4) = "Lusa" Then
                            '96.2.9 replaced to SA
                            strFileJapan = "sserieshusa.dat"
                        End If
                        If Mid(gstrEdition, 21, 4) = "Leur" And Mid(gstrEdition, 16, 4) <> "Umyk" Then
                            strFileJapan = "sserieshME.dat"
                        End If
                    End If
                End If
                ' Series files are the same for all three languages, as are the other series
                ' entries below.
                strFileUsa = strFileJapan
                strFileRus = strFileJapan
            Case "Seric"        '98.8.7
                strFileJapan = "sseriesc.dat"
                strFileUsa = strFileJapan
                strFileRus = strFileJapan
            Case "UD/G"       'UD/G
                ' Only cycles 2 and 3 produce a name. Any other cycle returns an empty name.
                Select Case gintCycle
                    Case 2    'High
                        If gblnFlgBooster Then
                            ' gblnFlgJKport picks the _jk variant. In cycle 2 the booster flag
                            ' picks the cl file over ch, and cycle 3 ignores the booster flag.
                            If gblnFlgJKport Then
                                strFileJapan = "sudgcl_jk.dat"
                            Else
                                strFileJapan = "sudgcl.dat"
                            End If
                        Else
                            If gblnFlgJKport Then
                                strFileJapan = "sudgch_jk.dat"
                            Else
                                strFileJapan = "sudgch.dat"
                            End If
                        End If
                    Case 3    'Saloon
                        If gblnFlgJKport Then
                            strFileJapan = "sudgs_jk.dat"
                        Else
                            strFileJapan = "sudgs.dat"
                        End If
                End Select
                strFileUsa = strFileJapan
                strFileRus = strFileJapan
            Case "SCV"        'SCV
                ' As with UD/G, only cycles 2 and 3 produce a name.
                Select Case gintCycle
                    Case 2    'High
                        If gblnFlgBooster Then
                            strFileJapan = "sscvcl.dat"
                        Else
                            strFileJapan = "sscvch.dat"
                        End If
                    Case 3    'Saloon
                        strFileJapan = "sscvs.dat"
                End Select
                strFileUsa = strFileJapan
                strFileRus = strFileJapan
            Case "SCV(VR)"        'SCV
                strFileJapan = "sscvvrs.dat"
                strFileUsa = strFileJapan
                strFileRus = strFileJapan
            Case "FM"         'FM
                strFileJapan = "sfm.dat"
                strFileUsa = strFileJapan
                strFileRus = strFileJapan
            Case "i"          'i
                strFileJapan = "si.dat"
                strFileUsa = strFileJapan
                strFileRus = strFileJapan
            Case "10S/11S"            '98.7.31 #17MR81
                strFileJapan = "s10s11s.dat"
                strFileUsa = strFileJapan
                strFileRus = strFileJapan
            Case "C"       ' CybEr
                strFileJapan = "sc.dat"
                strFileUsa = strFileJapan
                strFileRus = strFileJapan
            Case "J"          ' J
                ' Only cycles 2 and 3 set a name here too.
                Select Case gintCycle
                    Case 2
                        If gblnFlgBooster Then
                            strFileJapan = "sJ.dat"
                        Else
                            strFileJapan = "sJ.dat"
                        End If
                    Case 3
                        strFileJapan = "sJ.dat"
                End Select
                strFileUsa = strFileJapan
                strFileRus = strFileJapan
            Case "JHS"          ' JHS
                strFileJapan = "sJhs.dat"
                strFileUsa = strFileJapan
                strFileRus = strFileJapan
        End Select

        '       ' Language Code Check
        '           ' Select Case
        '               ' (Japanese)
        '                   '   Retrieve File Name (Japanese)
        '               ' (US)
        '                   '   Retrieve File Name (US)
        '               ' (Russia)
        Select Case Mid(gstrEdition, 6, 4)
            ' Any other value at characters 6 to 9 of gstrEdition leaves the result empty, as does
            ' an object not listed above. Callers then try to open an empty name.
            Case "Wjpn"
                GetFileName = strFileJapan
            Case "Wusa"
                GetFileName = strFileUsa
            Case "Wrus"
                GetFileName = strFileRus
        End Select

    End Function

    '****************************************************
    '   GetDocument( vbValue ) 'Default Value
    '   Arguments   Type & Name         Meaning
    '   Return      STRING(File)        (Document Strings Retrieve)
    '               vbValue-IN (Byte)   Retrieved File Code
    '   Outline : Arguments Value Process(H=10,D=13,L=10)
    '             'Default Value
    '   Record: '97.4.7
    '****************************************************
    '97.8.2 : Make Storagable
    Public Function GetDocument(ByRef argObj As String) As String
        Dim strFileName As String
        Dim strOneLine As String
        Dim intFreeFile As Short
        Dim strWordMessage As String

        '   Initialize
        strWordMessage = String.Empty
        '97.8.2
        '--->
        'Get File Name
        strFileName = GetFileName(argObj)
        ',H=10,D=13,L=10
        'Error Processing
        On Error GoTo EROUT

        '96.5.13
        'Get Full Path
        GetAppPath()

        'Get free file number
        intFreeFile = FreeFile()

        'Open file
        FileOpen(intFreeFile, strFileName, OpenMode.Input)

        Do While Not EOF(intFreeFile)

            ' Reading...
            strOneLine = LineInput(intFreeFile)
            ' Every line, the last one included, gets vbCrLf. An empty file returns "".
            strWordMessage = strWordMessage + strOneLine + vbCrLf

        Loop

        'Close file
        FileClose(intFreeFile)

        'Destination of jump in the case of a file error
LERROR:

        ',H=10,D=13,L=10
        GetDocument = strWordMessage
        Exit Function

EROUT:  'Jump Code for VBA Error ##
        ' After warning 61, the text read before the failure, if any, is still returned.
        MsgWarning(61)
        Resume LERROR

    End Function

    '****************************************************
    '   PROTECT ROUTINE User Funchar(mstrNo)   ' Put a Message in Front of Number
    '   Arguments   Type & Name         Meaning
    '   Function    aintNum(Short)    ' Request of Number
    '   Outline : The Front of Number Place 0 Letter
    '             for Screen Verification
    '   Procedure ID: MD
    '****************************************************
    '97.3.25 : Add 4th Digit
    '97.6.11 : Compile Error Removed
    Public Function ProcessNumber(ByRef aintNum As Short) As String

        Dim strNum05 As String      'Maximum Cycle Number

        'Procedure
        Select Case aintNum
            ' Pads to three digits and adds a colon. 7 gives "007:", 42 gives "042:" and 512 gives
            ' "512:". Callers compare only the first four characters, so up to 999 the colon is
            ' part of the compared key.
            Case 0 To 9
                strNum05 = "00" & CStr(aintNum)
            Case 10 To 99
                strNum05 = "0" & CStr(aintNum)
            Case 100 To 999
                strNum05 = CStr(aintNum)
            ' From 1000 up the number is not padded, and the colon falls past the fourth
            ' character. 1234 gives "1234:", which is compared as "1234".
            Case Else
                strNum05 = CStr(aintNum)
        End Select

        'Return value (Preset of Colon)
        ProcessNumber = strNum05 & ":"

    End Function

End Module
End Namespace
