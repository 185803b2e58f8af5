Option Strict Off
Option Explicit On

Imports CalroLio.Common

Namespace SCREWW
''' <summary>
''' Start-up sequence: loads the environment settings, then the font settings, with the wait cursor
''' shown meanwhile.
''' </summary>
Module basStart

    '**********************************************************************
    ' Function Name : Main
    ' Create   Date : 2005.02.01
    ' Overview      : Main Function
    ' Arguments
    '  Input :
    '  Output:
    ' Return Value  : None
    '**********************************************************************
    Public Sub Main()

        ' マウスポインタを砂時計にする
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        '  Environment の読込み
        ReadFileEnvironment()


        '  Font 設定
        ReadFileFont()

        ' マウスポインタを元に戻す
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    '**********************************************************************
    ' Function Name : ReadFileEnvironment
    ' Create   Date : 2005.02.01
    ' Overview      : 環境設定ファイルの読込み
    ' Arguments
    '  Input :
    '  Output:
    ' Return Value  : None
    '**********************************************************************
    Public Sub ReadFileEnvironment()

        '  Initialize need files (Load Environment File)
        'UPGRADE_WARNING: オブジェクト basCommon.LoadFileEnvironment の既定プロパティを解決できませんでした。 オブジェクトの既定のプロパティの詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
        LoadFileEnvironment()

        '----------------------------------------------------------------
        'The function is to avoid the specific definition by Environment.ini
        '----------------------------------------------------------------
        If gblnEdition = True Then
            ' The Mid$ statement overwrites characters 6–9 in place and keeps the length, so
            ' gstrEdition must already reach position 6.
            Mid$(gstrEdition, 6, 4) = "Wusa"
        End If

        ' Characters 11–14 are forced to "Pena" unless they read "Pjpn", so only those two values
        ' remain here.
        If Mid(gstrEdition, 11, 4) <> "Pjpn" Then
            Mid$(gstrEdition, 11, 4) = "Pena"
        End If

    End Sub

    '**********************************************************************
    ' Function Name : ReadFileFont
    ' Create   Date : 2005.02.01
    ' Overview      : Set Font File (Font.Dat)
    ' Arguments
    '  Input :
    '  Output:
    ' Return Value  : None
    '**********************************************************************
    Public Sub ReadFileFont()
        ' A font load failure is fatal. The cursor is restored, warning 62 is shown, and the
        ' application ends.
        On Error GoTo Err_Start

        'UPGRADE_WARNING: オブジェクト basCommon.LoadFileFont の既定プロパティを解決できませんでした。 オブジェクトの既定のプロパティの詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
        LoadFileFont()
        ' Keeps the success path from falling into the handler.
        Exit Sub

Err_Start:

        ' マウスポインタを元に戻す
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Call MsgWarning(62)

        'UPGRADE_WARNING: EndApp がアップグレードされました。'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="9B7D5ADD-D8FE-4819-A36C-6DDEF2F597B4"' をクリックしてください。
        End

    End Sub

End Module
End Namespace
