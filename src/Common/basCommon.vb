' Stores application settings as plain-text line files in the executable's folder and applies some
' of them to the UI. Every file routine first calls GetAppPath, so bare names such as dataenv.dat
' resolve against that folder. The environment file holds a numeric key followed by lines
' scrambled with EncryptPassword. Loading it fills gstrEdition, which GetVersionNumber and the
' Tahoma adjustment in LoadFileFont read, so those give edition-specific results only after
' gstrEdition has been set. Each Save/Write routine writes lines in the same order its Load/Read
' counterpart reads them, so any change to a layout must be made in both.
Option Explicit On

Imports Microsoft.Win32

Namespace Common
Module basCommon

    ''' <summary>
    ''' Makes the executable's folder the current drive and directory. ChDrive uses only the path's
    ''' first letter, and ChDir then switches the folder, so later FileOpen calls with bare file
    ''' names read and write there.
    ''' </summary>
    Public Sub GetAppPath()
        ChDrive(My.Application.Info.DirectoryPath)
        ChDir(My.Application.Info.DirectoryPath)
    End Sub

    '-------------------------------------------------------------------------------
    'データファイル出力処理
    '	概要：mycom環境を排他的に書き込む
    '-------------------------------------------------------------------------------
    Public Sub SaveFileEnvironment()
        Dim strPassword As String
        Dim strDravidor As String
        Dim intFileNo As Short
        Dim bytNumber As Byte
        Call GetAppPath()
        intFileNo = FreeFile()
        ' The key is written in clear text as the first line, and LoadFileEnvironment parses it
        ' back before decrypting, so changing the value here alone keeps the file readable.
        bytNumber = 3
        ' OpenMode.Output replaces any existing dataenv.dat, so the whole file is rewritten on
        ' each save.
        FileOpen(intFileNo, "dataenv.dat", OpenMode.Output)
        PrintLine(intFileNo, CStr(bytNumber))
        PrintLine(intFileNo, EncryptPassword(bytNumber, gstrEdition))
        ' GetVersionNumber reads gstrEdition, so the suffix stored here reflects whatever edition
        ' is in memory at the moment of saving.
        strDravidor = "DRAVIDOR " & GetVersionNumber()
        PrintLine(intFileNo, EncryptPassword(bytNumber, strDravidor))
        ' LoadFileEnvironment reads back only the first three lines (key, edition, version); the
        ' scrambled lines from here on are written but never parsed by it.
        strPassword = "kokowo kuwasikuyonndemo"
        PrintLine(intFileNo, EncryptPassword(bytNumber, strPassword))
        strPassword = "mattaku imiga arimasenn."
        PrintLine(intFileNo, EncryptPassword(bytNumber, strPassword))
        strPassword = "kyoumo totemo isogasii"
        PrintLine(intFileNo, EncryptPassword(bytNumber, strPassword))
        strPassword = "itiniti desita."
        PrintLine(intFileNo, EncryptPassword(bytNumber, strPassword))
        strPassword = "kono anngouka no arugorizumu"
        PrintLine(intFileNo, EncryptPassword(bytNumber, strPassword))
        strPassword = "ha kaidoku dekitesimaunodarouka?"
        PrintLine(intFileNo, EncryptPassword(bytNumber, strPassword))
        strPassword = "dekitemo kigou ga naniwo imisurunoka"
        PrintLine(intFileNo, EncryptPassword(bytNumber, strPassword))
        strPassword = "naniwoimisurunoka nayamukotodearou."
        PrintLine(intFileNo, EncryptPassword(bytNumber, strPassword))
        FileClose(intFileNo)
    End Sub

    '-------------------------------------------------------------------------------
    '	通常のデータファイル入力処理
    '	概要：obdelor.datを読み込み、システムの変数に格納する
    '-------------------------------------------------------------------------------
    Public Sub LoadFileEnvironment()
        Dim strPassword As String
        Dim intFileNo As Short
        Dim bytNumber As Byte

        Call GetAppPath()

        intFileNo = FreeFile()
        ' There is no error handling here, so a missing dataenv.dat or a first line that CByte
        ' cannot parse raises to the caller.
        FileOpen(intFileNo, "dataenv.dat", OpenMode.Input)
        strPassword = LineInput(intFileNo)
        gstrEdition = LineInput(intFileNo)
        ' This holds "DRAVIDOR " plus the version string that was current when the file was written.
        gstrMycomwv = LineInput(intFileNo)
        FileClose(intFileNo)

        ' The first line must be a number in Byte range; for example, "3" gives key 3. Both fields
        ' are decoded with that key after the file is closed.
        bytNumber = CByte(strPassword)
        gstrEdition = DecryptPassword(bytNumber, gstrEdition)

        bytNumber = CByte(strPassword)
        gstrMycomwv = DecryptPassword(bytNumber, gstrMycomwv)
    End Sub

    '------------------------------------------------------------------------------
    '	フォントファイル出力処理
    '	概要：フォント切替えダイヤログの内容をコントロールファイルに書き込む
    '------------------------------------------------------------------------------
    Public Sub SaveFileFont()
        Dim strTemp As String
        Dim intFileNo As Short
        Call GetAppPath()
        intFileNo = FreeFile()
        ' Writes seven lines in a fixed order: face name, size, the four style flags as True/False
        ' text, then the fore colour. LoadFileFont parses them in the same order.
        FileOpen(intFileNo, "datafont.dat", OpenMode.Output)
        PrintLine(intFileNo, gstrFontDataName)
        strTemp = CStr(gsngFontDataSize)
        PrintLine(intFileNo, strTemp)
        strTemp = CStr(gblnFontDataBold)
        PrintLine(intFileNo, strTemp)
        strTemp = CStr(gblnFontDataItalic)
        PrintLine(intFileNo, strTemp)
        strTemp = CStr(gblnFontDataStrikethru)
        PrintLine(intFileNo, strTemp)
        strTemp = CStr(gblnFontDataUnderline)
        PrintLine(intFileNo, strTemp)
        strTemp = CStr(glngFontDataForeColor)
        PrintLine(intFileNo, strTemp)
        FileClose(intFileNo)
    End Sub

    '------------------------------------------------------------------------------
    '	フォントファイル入力処理
    '	概要：フォントファイルを読み込んでシステムに設定する
    '------------------------------------------------------------------------------
    Public Sub LoadFileFont()
        Dim strTemp As String
        Dim intFileNo As Short

        Call GetAppPath()

        intFileNo = FreeFile()
        FileOpen(intFileNo, "datafont.dat", OpenMode.Input)
        gstrFontDataName = LineInput(intFileNo)
        strTemp = LineInput(intFileNo)
        ' CDbl and CBool parse with the current culture, matching the CStr calls in SaveFileFont.
        ' A truncated or hand-edited file makes LineInput or a conversion throw, since nothing
        ' here catches it.
        gsngFontDataSize = CDbl(strTemp)
        strTemp = LineInput(intFileNo)
        gblnFontDataBold = CBool(strTemp)
        strTemp = LineInput(intFileNo)
        gblnFontDataItalic = CBool(strTemp)
        strTemp = LineInput(intFileNo)
        gblnFontDataStrikethru = CBool(strTemp)
        strTemp = LineInput(intFileNo)
        gblnFontDataUnderline = CBool(strTemp)
        strTemp = LineInput(intFileNo)
        glngFontDataForeColor = CInt(strTemp)
        FileClose(intFileNo)

        'Eusaの場合フォントをTahomaに変更する．
        If Mid(gstrEdition, 1, 4) = "Eusa" Then
            gstrFontDataName = "Tahoma"
            If gsngFontDataSize > 8 Then gsngFontDataSize = gsngFontDataSize - 1
        Else
            'do nothing
        End If
    End Sub

    '------------------------------------------------------------------------------
    '	バージョン番号文字列取得
    '	概要：
    '		　１）ファイル名などに用いるバージョン番号を示す文字列を返す定数
    '   obdelor2015においてファイル名などに用いるバージョン番号を示す文字列を返す関数
    '
    '------------------------------------------------------------------------------
    Public Function GetVersionNumber() As String
        Dim strVerNo As String

        ' gstrEdition is read as four-character fields at positions 1, 6, 11, 16 and 21, and
        ' suffixes are appended in that checking order. For example, "Eusa" at 1 with "Lusa" at 21
        ' yields "2015.ver1eUSA". Mid returns a shorter or empty string for a short edition, so
        ' absent fields add nothing.
        strVerNo = "2015.ver1"

        '地域と標準英語（エディションは不要と判断）
        If Mid(gstrEdition, 1, 4) = "Eusa" Then
            strVerNo = strVerNo & "e"
        ElseIf Mid(gstrEdition, 1, 4) = "Erus" Then
            strVerNo = strVerNo & "r"
        End If

        'PCGPのため任意リリースプログラム対応
        If Mid(gstrEdition, 16, 4) = "Upcg" Then
            strVerNo = strVerNo & "p"
        End If

        '標準の場合で日本語の場合
        If Mid(gstrEdition, 6, 4) = "Wusa" Then
            ' "_j" needs both fields; "Pjpn" at 11 without "Wusa" at 6 adds nothing.
            If Mid(gstrEdition, 11, 4) = "Pjpn" Then
                strVerNo = strVerNo & "_j"
            End If
        End If

        'ロケールはバージョン数で出力を変える
        Select Case Mid(gstrEdition, 21, 4)
        Case "Ltai"
            strVerNo = strVerNo & "R"
        Case "Leur"
            strVerNo = strVerNo & "ME"
        Case "Lusa"
            strVerNo = strVerNo & "USA"
        End Select

        GetVersionNumber = strVerNo
    End Function

    '-------------------------------------------------------------------------------
    '	カスタマイズファイル入力処理
    '	概要：カスタマイズファイルを読み込み、システムに設定する
    '-------------------------------------------------------------------------------
    Public Sub ReadFileCustomize()
        Dim strLine As String, intIndex As Short, intFileNo As Short, intFileNo2 As Short
        ' ReDim discards any earlier values. Elements are used from index 1, so slot 0 of each
        ' array is left at its default.
        ReDim gblnFlgCus(10), gstrFlgCus(2), gdblCus(10), gstrTCus(8), gdblTCus(8)
        On Error GoTo Error_Handler

        Call GetAppPath()
        intFileNo = FreeFile()
        FileOpen(intFileNo, "datascus.dat", OpenMode.Input)

        For intIndex = 1 To 22
            strLine = LineInput(intFileNo)
            If intIndex = 1 Then
                gstrFlgCus(intIndex) = strLine
            ElseIf intIndex = 2 Then
                gstrFlgCus(intIndex) = strLine
            ElseIf (intIndex > 2) And (intIndex <= 12) Then
                gblnFlgCus(intIndex - 2) = strLine
            ElseIf (intIndex > 12) And (intIndex <= 22) Then
                gdblCus(intIndex - 2 - 10) = strLine
            End If
        Next intIndex

        FileClose(intFileNo)

        intFileNo2 = FreeFile()

        ' The second file is chosen by gstrFrmArea. If it matches none of the six names, no file
        ' is opened, the first LineInput below fails, and Error_Handler installs the defaults.
        If gstrFrmArea = "スクリュー単段" Then
            FileOpen(intFileNo2, "datascuss1.dat", OpenMode.Input)
        ElseIf gstrFrmArea = "スクリュー単機２段機" Then
            FileOpen(intFileNo2, "datascuss2.dat", OpenMode.Input)
        ElseIf gstrFrmArea = "スクリュー組合せ２段機" Then
            FileOpen(intFileNo2, "datascuss3.dat", OpenMode.Input)
        ElseIf gstrFrmArea = "レシプロ単段" Then
            FileOpen(intFileNo2, "datascusr1.dat", OpenMode.Input)
        ElseIf gstrFrmArea = "レシプロ単機二段" Then
            FileOpen(intFileNo2, "datascusr2.dat", OpenMode.Input)
        ElseIf gstrFrmArea = "レシプロ組合せ二段" Then
            FileOpen(intFileNo2, "datascusr3.dat", OpenMode.Input)
        End If

        For intIndex = 1 To 16
            strLine = LineInput(intFileNo2)
            If intIndex Mod 2 = 1 Then
                gstrTCus((intIndex + 1) / 2) = strLine
            Else
                gdblTCus(intIndex / 2) = strLine
            End If
        Next intIndex

        FileClose(intFileNo2)

Exit_Handler:
        Exit Sub

        'Noneエラーの場合
Error_Handler:

        ' Every error lands here, including one raised after datascus.dat was read successfully. A
        ' failure in the second file therefore also replaces the first file's values with
        ' defaults.
        For intIndex = 1 To 22
            If intIndex = 1 Then
                gstrFlgCus(intIndex) = "SI"
            ElseIf intIndex = 2 Then
                gstrFlgCus(intIndex) = "2950"
            ElseIf (intIndex > 2) And (intIndex <= 12) Then
                gblnFlgCus(intIndex - 2) = False
            ElseIf (intIndex > 12) And (intIndex <= 22) Then
                gdblCus(intIndex - 2 - 10) = 0
                ' This is set on each of the ten passes, so gdblCus(1) ends at 15 even though pass
                ' 13 first zeroes it, while gdblCus(2–10) end at 0.
                gdblCus(1) = 15
            End If
        Next intIndex

        For intIndex = 1 To 8
            gstrTCus(intIndex) = "degC"
            gdblTCus(intIndex) = 0
        Next intIndex

        On Error GoTo Close_Handler
        FileClose(intFileNo)
        FileClose(intFileNo2)
Close_Handler:
        ' Resume Exit_Handler ends the error-handling state and leaves through Exit Sub, so the
        ' caller sees a normal return with default values.
        Resume Exit_Handler
    End Sub

    '-------------------------------------------------------------------------------
    '	カスタマイズファイル出力処理
    '	概要：カスタマイズファイルの内容を書き込む
    '-------------------------------------------------------------------------------
    Public Sub WriteFileCustomize()
        Dim intFileNo As Short, intIndex As Short, strTemp As String = String.Empty

        Call GetAppPath()
        intFileNo = FreeFile()
        FileOpen(intFileNo, "datascus.dat", OpenMode.Output)

        ' Writes the same 22-line layout that ReadFileCustomize reads, turning the Boolean and
        ' numeric entries into text with CStr.
        For intIndex = 1 To 22
            If intIndex = 1 Then
                strTemp = gstrFlgCus(intIndex)
            ElseIf intIndex = 2 Then
                strTemp = gstrFlgCus(intIndex)
            ElseIf (intIndex > 2) And (intIndex <= 12) Then
                strTemp = CStr(gblnFlgCus(intIndex - 2))
            ElseIf (intIndex > 12) And (intIndex <= 22) Then
                strTemp = CStr(gdblCus(intIndex - 2 - 10))
            End If
            PrintLine(intFileNo, strTemp)
        Next intIndex

        FileClose(intFileNo)

        intFileNo = FreeFile()
        ' gstrFrmArea must match one of the six names. Otherwise no file is opened, and the first
        ' PrintLine below raises after datascus.dat has already been rewritten.
        If gstrFrmArea = "スクリュー単段" Then
            FileOpen(intFileNo, "datascuss1.dat", OpenMode.Output)
        ElseIf gstrFrmArea = "スクリュー単機２段機" Then
            FileOpen(intFileNo, "datascuss2.dat", OpenMode.Output)
        ElseIf gstrFrmArea = "スクリュー組合せ２段機" Then
            FileOpen(intFileNo, "datascuss3.dat", OpenMode.Output)
        ElseIf gstrFrmArea = "レシプロ単段" Then
            FileOpen(intFileNo, "datascusr1.dat", OpenMode.Output)
        ElseIf gstrFrmArea = "レシプロ単機二段" Then
            FileOpen(intFileNo, "datascusr2.dat", OpenMode.Output)
        ElseIf gstrFrmArea = "レシプロ組合せ二段" Then
            FileOpen(intFileNo, "datascusr3.dat", OpenMode.Output)
        End If

        For intIndex = 1 To 16
            If intIndex Mod 2 = 1 Then
                strTemp = gstrTCus((intIndex + 1) / 2)
            Else
                strTemp = CStr(gdblTCus(intIndex / 2))
            End If
            PrintLine(intFileNo, strTemp)
        Next intIndex

        FileClose(intFileNo)
    End Sub


    '-------------------------------------------------------------------------------
    '	フォント設定
    '	概要：フォントを引数のコントロールに設定する
    '-------------------------------------------------------------------------------
    Sub ChangeFontStyle(ByRef aobjControl As Control)
        ' Only controls without children are restyled. Containers are walked recursively and keep
        ' their own font, so a panel changes only through its leaves.
        If aobjControl.Controls.Count = 0 Then
            ' Any exception from building or setting a leaf's Font is swallowed, so the recursive
            ' walk continues with the next sibling.
            Try
                If (TypeOf aobjControl Is System.Windows.Forms.TextBox) _
                Or (TypeOf aobjControl Is System.Windows.Forms.ComboBox) _
                Or (TypeOf aobjControl Is System.Windows.Forms.MenuStrip) Then

                    ' These controls keep their size and style but use the fixed MS Shell Dlg face
                    ' instead of the configured one.
                    aobjControl.Font = New Font("MS Shell Dlg", aobjControl.Font.Size, aobjControl.Font.Style)
                Else
                    If TypeOf aobjControl Is AxComctlLib.AxTreeView Then Exit Sub
                    ' Face and size come from the loaded font settings, but the control's existing
                    ' style is kept, so the gblnFontData style flags are not applied here.
                    aobjControl.Font = New Font(gstrFontDataName, gsngFontDataSize, aobjControl.Font.Style)
                End If

            Catch Ex As Exception
            End Try
        Else
            For Each objControl As Control In aobjControl.Controls
                Call ChangeFontStyle(objControl)
            Next
        End If
    End Sub

    ''' <summary>
    ''' OS種類の確認
    ''' </summary>
    ''' <returns>true:64bit false:32bit</returns>
    Function Is64bitOS() As Boolean
        ' For example, "AMD64" gives True and "x86" gives False. A 32-bit process on 64-bit
        ' Windows sees "x86" here, so PROCESSOR_ARCHITEW6432 is also checked.
        Return Environment.GetEnvironmentVariable("PROCESSOR_ARCHITECTURE").IndexOf("64") <> -1 _
            OrElse Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("PROCESSOR_ARCHITEW6432"))
    End Function
    ''' <summary>
    ''' Refprop標準パスの取得
    ''' </summary>
    ''' <param name="intRefpropVer">refpropのバージョン</param>
    ''' <returns>refpropの標準パス</returns>
    Public Function GetRefpropPath(intRefpropVer As Integer) As String
        ' Versions 601, 700 and 800 map to fixed folders; 700 and 800 use Program Files (x86) on
        ' 64-bit systems. For example, 800 on 64-bit gives "C:\Program Files (x86)\REFPROP". Any
        ' other version returns an empty string.
        Dim blnIs64 As Boolean = Is64bitOS

        Dim strRefpropPath As String = ""

        If blnIs64 = True Then '64bitOSの場合
            Select Case intRefpropVer
                Case 601
                    strRefpropPath = "C:\REFPROP"
                Case 700
                    strRefpropPath = "C:\Program Files (x86)\NIST\RefProp7"
                Case 800
                    strRefpropPath = "C:\Program Files (x86)\REFPROP"
            End Select
        Else '32bitOSの場合
            Select Case intRefpropVer
                Case 601
                    strRefpropPath = "C:\REFPROP"
                Case 700
                    strRefpropPath = "C:\Program Files\NIST\RefProp7"
                Case 800
                    strRefpropPath = "C:\Program Files\REFPROP"
            End Select
        End If

        Return strRefpropPath
    End Function

End Module
End Namespace
