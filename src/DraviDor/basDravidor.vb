' Works out at startup which edition the program runs as and sets up the shared font settings,
' storing both in global variables. Main first builds gstrEdition from which data files are
' present, then reads or initializes the font globals, then saves and reloads the environment. The
' font routines copy a form's font into the gstrFontData/gblnFontData globals, can let the user
' change them in a FontDialog, and persist them through SaveFileFont. Each edition step calls
' GetAppPath before probing bare file names with Dir.
Option Strict Off
''********************************************************************************
' 機能        : national obdelor
' ファイル名  : basDravidor.bas
'********************************************************************************

Option Explicit
Imports System.Text 'VB2008 6/4/2


Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.VisualBasic
Imports VB = Microsoft.VisualBasic
Imports CalroLio.Common

Namespace DraviDor
Module basDravidor
    ''' <summary>
    ''' These names are only tested for presence with Dir in EnvironmentWindows; no file contents
    ''' are read in this module.
    ''' </summary>
    Private Const mcstrKAGIFILE As String = "kagimyk.dat"     'データファイル  v110(バージョンアップ)
    Private Const mcstrTHAIFILE As String = "kagivernothai.dat"   'データファイル
    Private Const mcstrPEDITFILE = "pedit.txt"          'データファイル
    Private Const mcstrDISMEFILE As String = "kagiverme.dat"      'データファイル
    Private Const mcstrUSAFILE As String = "kagiverusa.dat"       'データファイル
    Private Const mcstrDISPERFOEMANCEJPFILE = "kagiperjp.dat"   'データファイル
    Private Const mcstrDISPERFOEMANCEEFILE = "kagipere.dat"     'データファイル
    Private Const mcstrDISENVIROMENTJPFILE = "kagienvjp.dat"     'データファイル
    Private Const mcstrDISENVIROMENTRUSFILE = "kagienvrus.dat"    'データファイル
    'VB6の関数宣言を5.0用に変更

    Declare Function GetProfileString Lib "kernel32" Alias "GetProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer) As Integer

    ''' <summary>
    ''' Seeds a FontDialog from the form's current font and color through the globals, then copies
    ''' the dialog's font and color back into the same globals and saves them. If an error is raised
    ''' from ShowDialog onward, the handler only refreshes the form and exits, so SaveFileFont is
    ''' not called.
    ''' </summary>
    Public Sub CommonDialogFont(ByRef aobjForm As System.Windows.Forms.Form)
        Dim gobjFont As System.Drawing.Font 'フォント
        Dim gobjCmnDig As System.Windows.Forms.FontDialog
        Dim glngfont As Integer
        '小町ホストのバージョンによってフォントが変更された場合は、その値を初期値にする
        With aobjForm
            gstrFontDataName = .Font.Name
            gsngFontDataSize = .Font.SizeInPoints
            gblnFontDataBold = .Font.Bold
            gblnFontDataItalic = .Font.Italic
            gblnFontDataStrikethru = .Font.Strikeout
            gblnFontDataUnderline = .Font.Underline
            glngFontDataForeColor = System.Drawing.ColorTranslator.ToOle(.ForeColor) 'Colorはグローバル変数が整数型のため
        End With
        'イニシャライズ
        gobjCmnDig = New System.Windows.Forms.FontDialog
        'スタイルを取得

        glngfont = 0
        If gblnFontDataBold = True Then
            glngfont = glngfont + 1
        End If
        If gblnFontDataItalic = True Then
            glngfont = glngfont + 2
        End If
        If gblnFontDataStrikethru = True Then
            glngfont = glngfont + 8
        End If
        If gblnFontDataUnderline = True Then
            glngfont = glngfont + 4
        End If

        ' The seed font is rebuilt from the globals just filled from the form.
        gobjFont = New Font(gstrFontDataName, gsngFontDataSize, CType(glngfont, FontStyle))
        'ダイアログの設定
        With gobjCmnDig
            .Font = gobjFont
            .Color = aobjForm.ForeColor
            .FontMustExist = True
            .ShowEffects = True 'フォント色
            .ShowColor = True
        End With
        'マ-ク変更
        Cursor.Current = Cursors.Default
        'ダイアログの表示
        On Error GoTo Err_CommonDialogFont
        gobjCmnDig.ShowDialog()
        'ダイアログの値を設定
        With gobjCmnDig
            gstrFontDataName = .Font.Name
            gsngFontDataSize = .Font.Size
            gblnFontDataBold = .Font.Bold
            gblnFontDataItalic = .Font.Italic
            gblnFontDataStrikethru = .Font.Strikeout
            gblnFontDataUnderline = .Font.Underline
            glngFontDataForeColor = System.Drawing.ColorTranslator.ToOle(.Color) 'Colorはグローバル変数が整数型のため
        End With
        'フォームに設定
        aobjForm.Refresh()
        Call SaveFileFont()
Exit_CommonDialogFont:
        Exit Sub
 Err_CommonDialogFont:
        'キャンセル時はフォーム上のフォントを解放するだけにする
        aobjForm.Refresh()
        Resume Exit_CommonDialogFont
    End Sub


    ''' <summary>
    ''' frmStart is shown before frmOpening is closed, so one of the two windows is open throughout
    ''' the switch.
    ''' </summary>
    Public Sub DisplayForm()
        ':::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
        ': 機能     : フォームの表示
        ': 備考     : フォントファイルがない場合、標準のサイズで表示する
        ':::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::


        frmStart.Show()

        frmOpening.Close()

    End Sub

    ''' <summary>
    ''' Builds gstrEdition from four segments joined by underscores, each picked by which files
    ''' exist. A file combination that matches no case calls MsgDRAVIDOR(1) and then End, which
    ''' stops the program.
    ''' </summary>
    Public Sub EnvironmentWindows()
        '環境書式設定（エディション決定）
        Dim gstrdir As String
        Dim gintjp As Short
        Dim gintnjp As Short
        Dim gstrjp As String
        Dim gstrntjp As String
        '１．版を決定    
        Call GetAppPath() 'パス取得
        ' Dir returns an empty string when nothing matches and the file name when it does. With
        ' neither file the result is Eusa_Wusa, with only the rus file Erus_Wrus, and whenever the
        ' jp file exists Ejpn_Wjpn.
        If Dir(mcstrDISENVIROMENTJPFILE) = "" And Dir(mcstrDISENVIROMENTRUSFILE) = "" Then
            gstrEdition = "Eusa_Wusa" 'グローバル変数 10/31/15
        Else
            If Dir(mcstrDISENVIROMENTJPFILE) = "" And Dir(mcstrDISENVIROMENTRUSFILE) = mcstrDISENVIROMENTRUSFILE Then
                gstrEdition = "Erus_Wrus" 'グローバル変数10/31/15
            Else
                gstrEdition = "Ejpn_Wjpn" 'グローバル変数10/31/15
            End If
        End If

        '２．性能を決定
        Call GetAppPath() 'パス取得
        ' Exactly one of the two performance files must exist: jp only appends _Pjpn and e only
        ' appends _Pusa, while both or neither ends the program.
        gstrjp = Dir(mcstrDISPERFOEMANCEJPFILE, vbNormal)
        If gstrjp = "" Then
            gstrntjp = Dir(mcstrDISPERFOEMANCEEFILE, vbNormal)
            If gstrntjp = "" Then
                MsgDRAVIDOR(1)
                End
            Else
                gstrEdition = gstrEdition & "_Pusa"   'グローバル変数
            End If
        Else
            gstrntjp = Dir(mcstrDISPERFOEMANCEEFILE, vbNormal)
            If gstrntjp = "" Then
                gstrEdition = gstrEdition & "_Pjpn"    'グローバル変数
            Else
                MsgDRAVIDOR(1)
                End
            End If
        End If


        ' 製品
        Call GetAppPath() 'パス取得
        If Dir(mcstrKAGIFILE, vbNormal) = "" Then
            gstrEdition = gstrEdition & "_Upcg"    'グローバル変数
        Else
            gstrEdition = gstrEdition & "_Umyk"    'グローバル変数
        End If

        '４．法律を決定
        Call GetAppPath() 'パス取得
        ' The thai file combined with none of the other two gives _Lfac, with only the me file
        ' _Leur, and with only the usa file _Lusa. If all three are missing, only one specific
        ' edition is accepted, and any other mix ends the program.
        If Dir(mcstrDISMEFILE, vbNormal) = "" And Dir(mcstrUSAFILE, vbNormal) = "" And Dir(mcstrTHAIFILE, vbNormal) = mcstrTHAIFILE Then
            gstrEdition = gstrEdition & "_Lfac"    'グローバル変数
        Else
            If Dir(mcstrDISMEFILE, vbNormal) = mcstrDISMEFILE And Dir(mcstrUSAFILE, vbNormal) = "" And Dir(mcstrTHAIFILE, vbNormal) = mcstrTHAIFILE Then
                gstrEdition = gstrEdition & "_Leur"    'グローバル変数
            Else
                If Dir(mcstrDISMEFILE, vbNormal) = "" And Dir(mcstrUSAFILE, vbNormal) = mcstrUSAFILE And Dir(mcstrTHAIFILE, vbNormal) = mcstrTHAIFILE Then
                    gstrEdition = gstrEdition & "_Lusa"    'グローバル変数
                Else
                    If Dir(mcstrDISMEFILE, vbNormal) = "" And Dir(mcstrUSAFILE, vbNormal) = "" And Dir(mcstrTHAIFILE, vbNormal) = "" Then

                        ' Mid is 1-based and reads the fixed-width layout built above. For
                        ' Eusa_Wusa_Pjpn_Upcg, characters 6-9 are Wusa, 11-14 are Pjpn and 16-19
                        ' are Upcg, so this edition gets _Ltai.
                        If Mid(gstrEdition, 6, 4) = "Wusa" And Mid(gstrEdition, 16, 4) = "Upcg" And Mid(gstrEdition, 11, 4) = "Pjpn" Then
                            gstrEdition = gstrEdition & "_Ltai" 'グローバル変数
                        Else
                            MsgDRAVIDOR(1)
                            End
                        End If
                    Else
                        MsgDRAVIDOR(1)
                        End
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' The font file is loaded first. If datafont.dat is still missing afterwards, the globals are
    ''' filled from frmCMDIALOG and saved.
    ''' </summary>
    Public Sub FontsDRAVIDOR() 'フォント決定
        Call ReadFileFont() 'フォントを格納⇒frmCommon.frmCMDIALOG 
        If Dir("datafont.dat", vbNormal) = "" Then
            Call InitializeFonts()
        End If
    End Sub
    ''' <summary>
    ''' Copies the same seven font fields that CommonDialogFont uses, but without showing a dialog,
    ''' and then saves them.
    ''' </summary>
    Public Sub InitializeFonts()
        ':::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
        ': 機能     : フォントを画面にセットする
        ':::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
        gstrFontDataName = frmCMDIALOG.Font.Name
        gsngFontDataSize = frmCMDIALOG.Font.SizeInPoints
        gblnFontDataBold = frmCMDIALOG.Font.Bold
        gblnFontDataItalic = frmCMDIALOG.Font.Italic
        gblnFontDataStrikethru = frmCMDIALOG.Font.Strikeout
        gblnFontDataUnderline = frmCMDIALOG.Font.Underline
        glngFontDataForeColor = System.Drawing.ColorTranslator.ToOle(frmCMDIALOG.ForeColor)
        Call SaveFileFont()
    End Sub

    ''' <summary>
    ''' The edition is settled before the fonts are chosen. The environment is saved and then loaded
    ''' straight back, so later code sees the values as read from storage.
    ''' </summary>
    Public Sub Main()
        Cursor.Current = Cursors.WaitCursor
        Call EnvironmentWindows() '環境書式設定  'v120
        Call FontsDRAVIDOR() 'フォントを決定
        Call SaveFileEnvironment() 'v120
        Call LoadFileEnvironment() 'v120
    End Sub

    ''' <summary>
    ''' Returns JPN when the Intl sCountry profile value equals 日本, and OTHER in every other case,
    ''' including an empty value.
    ''' </summary>
    Public Function Nation() As String

        Dim gstrNation As String 'v110
        Dim gstrSection As String, gstrEntry As String, gstrLpRtnString As String
        Dim gvntRes As Object
        Dim gbytStr() As Byte
        gstrSection = "Intl"
        gstrEntry = "sCountry"
        ' The buffer is 255 NUL characters, and the size passed is its byte length under the
        ' default encoding.
        gstrLpRtnString = StrDup(255, Chr(0))
        gvntRes = GetProfileString(gstrSection, gstrEntry, "", gstrLpRtnString, System.Text.Encoding.Default.GetBytes(gstrLpRtnString).Length)

        gbytStr = System.Text.Encoding.Default.GetBytes(gstrLpRtnString)
        ' GetProfileString returns the count it copied, and that count trims the NUL padding off
        ' the buffer.
        gvntRes = System.Text.Encoding.Default.GetString(gbytStr, 0, CInt(gvntRes))

        gstrNation = "xxx"
        If gvntRes = "日本" Then
            gstrNation = "JPN"
        Else
            gstrNation = "OTHER"
        End If
        Return gstrNation
    End Function

    ''' <summary>
    ''' If LoadFileFont fails, FileClose with no arguments closes every file opened with FileOpen.
    ''' The user is then told and shown the font dialog on frmCMDIALOG, whose choice
    ''' CommonDialogFont saves.
    ''' </summary>
    Public Sub ReadFileFont()
        '（フォント）
        On Error GoTo Err_Renamed
        Call LoadFileFont()
Exit_ReadFileFont:
        Exit Sub
Err_Renamed:
        FileClose() 'LoadFileFont が開いたままのファイルを閉じる(閉じないと保存できない)
        Call MsgDRAVIDOR(2) '初期設定を行います
        Call CommonDialogFont(frmCMDIALOG) 'V5.0 7/14バグ取り
        Resume Exit_ReadFileFont
    End Sub
    '  No41 7/3/22  追加

    Public Sub CloseNotepadFile()
        On Error GoTo Err_CloseNotepadFile
        Call AppActivate(glngMyAppID)
        ' Alt+F4 closes the activated window. N is sent only if the process still has a window,
        ' which is the save prompt, to answer it with No.
        System.Windows.Forms.SendKeys.SendWait("%{F4}")
        Call AppActivate(glngMyAppID)
        System.Windows.Forms.SendKeys.SendWait("N")
' Normal completion and any error both arrive here, so a failure at any step quietly ends the
' routine.
Err_CloseNotepadFile:
        Exit Sub
    End Sub
End Module
End Namespace
