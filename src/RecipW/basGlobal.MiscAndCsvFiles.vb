Imports ComctlLib.ImageListColorDepthConstants
Imports Newtone.ProtectKit.Win
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Drawing
Namespace RecipW
Partial Module basGlobal

    '変数定義
    Public Enum PositionType As Integer
        ptBOTTOM = 1
        ptRIGHT = 2
        ptTOP = 3
        ptLEFT = 4
    End Enum
    Public gintShown As SByte      'フォーム活性
    Public intGDFlghCalc As SByte  'GD2計算方法
    Public chCashReset As SByte

    'ドラッグドロップ用"[退避処理をしたい項目]"(0:しない 1:する)
    Public intDragCode As SByte
    Public Drip As SByte
    Public QuickAtive As SByte
    Public QuickLine(4) As SByte

    Public mi As Double     '各部機能計算モーメント積分

    Public PSpd As Double
    Public PQGiveAv As Double
    Public PMolWa As Double

    Public vntParam(,) As Object

    Public gstrServiceDir As String

    Public gstrLastUnitSystem As String

    '機差の単位変更用
    Public gstrSstcPresUnit As String
    Public gstrLengthUnit As String

    Public gVisioMenuCall As Boolean
    Public gOnclickFlg2 As Boolean
    Public gOnclickFlgMenu As Boolean

    'Messageボックスのキャプション
    Public Const gstrMsgBoxCaptn As String = "OBDELOR"

    '早出し用
    Public gstrCompany As String
    ' OBDELOR Version
    Public Const gstrMYCOMVER = "2015 ep ver-001 (2015.4.04)"

    ''キーによる符号化処理
    Public gMaekey As String
    Public gUserkey As String

    '&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&
    '   Function Name   :   Output
    '   Function        :  特性ファイル出力用
    '   Return Value    :  True
    '   Arguments       :  textbox, filename
    '************************************************************************************
    Public Function Output(ByVal textbox As Object, filename As String) As Boolean

        'Output process variables
        Dim i As Integer
        Dim strLine As String                                                               'テキスト一行分

        '<Writing the listbox data To a text file (line by line)
        '-------------------------------------------------------------------------------------------------------------------------
        filename = filename & ".csv"                                                        'ファイル名
        ' Append is False, so an existing file of the same name is replaced, and the text is
        ' written as UTF-16. Using closes the file even if a write throws.
        Using file As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(filename, False, System.Text.Encoding.Unicode)

            'ListBox の 要 素 数 だ け ル ー プ
            For i = 0 To textbox.items.count - 1
                ' Convert.ToString turns a Nothing item into an empty string.
                strLine = Convert.ToString(textbox.items(i))
                Call RAWfileOutput(file, strLine)                                           'textboxの値をstrline追記
            Next i
        End Using 'ファイルの閉鎖
        '--------------------------------------------------------------------------------------------------------------------------
        '>Writing the listbox data To a text file (line by line)

        Return True

    End Function


    '&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&
    '   Function Name   :   Input
    '   Function        :  特性ファイル入力用
    '   Return Value    :  True
    '   Arguments       :  textbox, filename
    '************************************************************************************
    Public Function Input(ByVal textbox As Object, filename As String) As Boolean

        'Input process variables
        Dim i As Integer

        ' ".csv" is always added, as in Output, so callers pass the name without an extension. A
        ' missing file throws.
        Dim filestrings = IO.File.ReadAllLines(filename + ".csv")                               ' filestrings(i) ファイルから得られるリストデータ

        ' Lines are appended after any items already in the list; the list is not cleared first.
        For i = 0 To filestrings.Length - 1                                                     'ListBox の要素数だけループ
            textbox.Items.Add(filestrings(i))                                                   'filestrings(i)の値を追加
        Next i

        ' This always returns True; failures surface as exceptions, never as False.
        Return True

    End Function

    '   テキスト一行を書き出す
    Private Sub RAWfileOutput(ByVal file As System.IO.StreamWriter, ByVal strLine As String)
        file.WriteLine(strLine)
    End Sub


#Region "機差の単位変更に使用するグローバル"

    '　compファイルにレコードがない場合の処理に用いる
    '  編集モードコンスト
    Public Const REC_EDIT_INS As Short = 1
    Public Const REC_EDIT_UPD As Short = 2
    Public Const REC_EDIT_DEL As Short = 3
    Public Const REC_EDIT_COPY As Short = 4        'Copy function

#End Region

End Module
End Namespace
