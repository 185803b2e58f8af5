' Holds the process-wide constants and shared mutable state: title and version strings, data file
' names, environment and font settings, per-customer arrays, project identity defaults, and the
' unit label strings that basUnit matches against. Every member is Public in a Module, so code
' that imports Common reads and writes these fields directly, and a value set by one form is seen
' by every other caller. The unit conversion object is created once, when the module's fields are
' initialised, and every conversion helper in basUnit reuses it.
Namespace Common
Module basGlobal

    '---------------------------------------
    '  バージョン情報（ベータ）
    '---------------------------------------
    Public Const gcstrVERSIONNUMBER As String = "2015.ver1"
    Public Const gcstrVERSIONDATE As String = "2015-3-31"

    '------------------------------------------------
    '   ２重起動時に表示するタイトルメッセージ
    '------------------------------------------------
    Public Const gcstrTITLE As String = "DRAVIDOR"

    '---------------------------------------
    '   文字関連定数（文字フォーマット用）
    '---------------------------------------
    Public Const gcstrSPA As String = " "

    '---------------------------------------
    '   環境変数読込ファイル名
    '---------------------------------------
    Public Const mcstrENVFILE As String = "dataenv.dat"

    '---------------------------------------
    '   フォント情報読込ファイル名
    '---------------------------------------
    Public Const mcstrFONTFILE As String = "datafont.dat"

    '---------------------------------------
    '   環境変数
    '---------------------------------------
    Public gstrEdition As String
    Public gblnEdition As Boolean   '（仮変数: 取り敢えず使用）
    Public gstrMycomwv As String

    '   フォント　--->   汎用フォームファイルで設定

    Public gstrFontDataName As String
    ''' <summary>
    ''' These six fields together describe one font. They are plain fields, so a reader gets
    ''' whatever the last writer left. Before any assignment the name is Nothing, the size is 0 and
    ''' the flags are False.
    ''' </summary>
    Public gsngFontDataSize As Single
    Public gblnFontDataBold As Boolean
    Public gblnFontDataItalic As Boolean
    Public gblnFontDataStrikethru As Boolean
    Public gblnFontDataUnderline As Boolean
    Public glngFontDataForeColor As Integer

    '   汎用フォーム
    Public dialogfrmCustomize As frmCustomize 'フォーム型


    '------------------------------------------------
    '   顧客情報定数定義
    '------------------------------------------------

    '   顧客情報
    Public Const gcstrFILECUS As String = "datascus.dat"    'ファイル名

    '   整形用変数
    Public Const gcintBln As Short = 10   'ブール型
    Public Const gcintStr As Short = 2   '文字列型
    Public Const gcintDbl As Short = 10   '倍精度数値型
    Public Const gcintUnit As Short = 8  '単位型
    Public Const gcintT As Short = 8


    'グローバル利用処理エリア
    Public gstrFrmArea As String

    '汎用フォーム
    Public Const gcstrAreaS1 As String = "スクリュー単段"
    ''' <summary>
    ''' Each area name shares its S1 to R3 suffix with one customer file name below, so add or
    ''' remove an area in both lists together.
    ''' </summary>
    Public Const gcstrAreaS2 As String = "スクリュー単機２段機"
    Public Const gcstrAreaS3 As String = "スクリュー組合せ２段機"
    Public Const gcstrAreaR1 As String = "レシプロ単段"
    Public Const gcstrAreaR2 As String = "レシプロ単機二段"
    Public Const gcstrAreaR3 As String = "レシプロ組合せ二段"

    Public Const gcstrFileCusS1 As String = "datascuss1.dat"
    Public Const gcstrFileCusS2 As String = "datascuss2.dat"
    Public Const gcstrFileCusS3 As String = "datascuss3.dat"
    Public Const gcstrFileCusR1 As String = "datascusr1.dat"
    Public Const gcstrFileCusR2 As String = "datascusr2.dat"
    Public Const gcstrFileCusR3 As String = "datascusr3.dat"


    '   顧客情報
    Public gblnFlgCus() As Boolean
    ''' <summary>
    ''' These arrays are declared without bounds, so each stays Nothing until code ReDims it.
    ''' Indexing one before that throws NullReferenceException.
    ''' </summary>
    Public gstrFlgCus() As String
    Public gdblCus() As Double
    Public gstrTCus() As String '温度単位
    Public gdblTCus() As Double '温度単位整数値

    ''' <summary>
    ''' Only the project ID starts as Nothing; the name fields start with placeholder text. A
    ''' Nothing test on the ID therefore tells an unset project apart, while the name fields never
    ''' read as empty by default.
    ''' </summary>
    Public gstrProjectId As String = Nothing
    Public gstrProjectName As String = "Default Project"
    Public gstrCompanyName As String = "Default Company"
    Public gstrUserName As String = "Default User"

    '   データ呼出し確認処理フラグ
    Public gblnFlgRetrieve As Boolean = True

    '   単位換算処理用変数　　仮対応
    Public gobjUnit1 As New ATLStandardization210.UnitConversion 'インスタンス作成
    Public gstrArea As String = Nothing

    '----------------------------------
    '　 単位処理用変数　
    '----------------------------------

    '   温度単位
    Public Const gcstrDEGC As String = "degC"
    ''' <summary>
    ''' basUnit's Select Case blocks compare stored unit text to these constants by value. Changing
    ''' a label here changes which conversion branch stored data reaches. Note that the Fahrenheit
    ''' label is just "F", not "degF".
    ''' </summary>
    Public Const gcstrDEGF As String = "F"
    '   熱量単位
    Public Const gcstrMCPH As String = "Mcal/h"
    Public Const gcstrKCPH As String = "kcal/h"
    Public Const gcstrKBPH As String = "kBTU/H"
    Public Const gcstrKW As String = "kW"
    Public Const gcstrJRT As String = "JRt"
    Public Const gcstrUSRT As String = "TR"
    '   比熱単位
    Public Const gcstrKCPKGC As String = "kcal/kgC"
    Public Const gcstrJPKGK As String = "J/kgK"
    Public Const gcstrBPLBF As String = "Btu/lbF"
    '   単位質量単位
    Public Const gcstrKGPL As String = "kg/L"
    Public Const gcstrKGPM3 As String = "kg/m3"
    Public Const gcstrLBPGAL As String = "lb/USgal"
    '   絶対圧力単位
    Public Const gcstrMPAA As String = "MPaA"
    ''' <summary>
    ''' Absolute (A) and gauge (G) labels form parallel sets. The basUnit pressure converters handle
    ''' only MPaA, kPaA, barA, PSIA and kgf/cm2A. They return 0 for every G label and for mmHgA.
    ''' </summary>
    Public Const gcstrKPAA As String = "kPaA"
    Public Const gcstrBARA As String = "barA"
    Public Const gcstrKPCA As String = "kgf/cm2A"
    Public Const gcstrPSIA As String = "PSIA"
    Public Const gcstrHGA As String = "mmHgA"
    '   ゲージ圧力単位
    Public Const gcstrMPAG As String = "MPaG"
    Public Const gcstrKPAG As String = "kPaG"
    Public Const gcstrBARG As String = "barG"
    Public Const gcstrKPCG As String = "kgf/cm2G"
    Public Const gcstrPSIG As String = "PSIG"
    Public Const gcstrHGG As String = "mmHgG"
    '   液体流量単位
    Public Const gcstrLPM As String = "L/min"
    ''' <summary>
    ''' Each flow kind has one base unit (L/min for liquid, m3/h for gas) and one alternative label
    ''' that basUnit converts to.
    ''' </summary>
    Public Const gcstrUSGPM As String = "USGPM"
    '   気体流量単位
    Public Const gcstrM3PH As String = "m3/h"
    Public Const gcstrF3PM As String = "CFM"

End Module
End Namespace
