' Prints the RCP table through a VB6-compatible Printer object, with RcPrintOut as the entry
' point. RcPrintOut creates the Printer, calls PrintArraySetting, measures the standard line
' height and counts the pages. It then prints one or more side pages, each holding a slice of the
' conditions across the width. Every routine shares the module-level Printer and m-prefixed fields
' and places rows at TopMargin plus mintStrHeight times (row - 1). HeaderPrint, DateRefPrint and
' FooterPrint draw the fixed parts, and VisualProp restores the default font and line settings
' after the footer shrinks the font.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility
Imports VB = Microsoft.VisualBasic
Imports CalroLio.Common
Imports CalroLio.Common.basEnigma

Namespace RecipW
Partial Module PRINTOUT

    ' *******************************************************************
    '  機能一覧
    '    ＲＣＰ印刷の為のサブファンクション
    ' *******************************************************************

    '  共通定数
    '  印刷データに対する定数(単位mm,半角１文字幅1mm)

    Const LeftMargin As Short = 1500        '  編集用紙左マージン
    ''' <summary>
    ''' The margins are in the Printer's scale units: the left and right ones frame every double
    ''' rule and right-aligned text, while the top and bottom ones fix where rows start and how many
    ''' fit.
    ''' </summary>
    Const RightMargin As Short = 1000       '  編集用紙右マージン
    Const TopMargin As Short = 800          '  編集用紙上端マージン
    Const BottomMargin As Short = 200       '  編集用紙下部マージン

    Const TabSpaceMin As Short = 500        '  データタブ幅の最小
    Const TabSpaceMax As Short = 1000       '  データタブ幅の最大 2001.02.15(追り)
    Const TabSpaceItem As Short = 800       '  項目タブ幅

    ''' <summary>
    ''' Body rows are counted from HeaderRows on the first page of each side page, and FooterRows
    ''' plus three more rows are reserved below the body in RcPrintOut.
    ''' </summary>
    Const HeaderRows As Short = 2           '  ヘッダ部の行数(タイトル/表日付)
    Const FooterRows As Short = 5           '  フッタ部の行数 2008.5.9 char1(300)

    ''' <summary>
    ''' LineDist is the gap between the two strokes of each double rule in the header and the
    ''' footer.
    ''' </summary>
    Const LineDist As Short = 40            '  ダブル線の間隔(0.05mm)

    '  全般的に使われる変数値
    Private mintStrHeight As Short          '  標準的文字の大きさ(縦)を入れる
    ''' <summary>
    ''' mintUnitEndPosi is the X where unit and reference-name texts end when right-aligned, and the
    ''' base from which data columns step by dataTab.
    ''' </summary>
    Private mintUnitEndPosi As Short        '  項目位置(カラム値)
    Private dataTab As Short                '  データカラム巾(1000もしくは500)
    ''' <summary>
    ''' mintRowsPerPage is the row index at which RcPrintOut breaks to a new page.
    ''' </summary>
    Private mintRowsPerPage As Short        '  最大行数/ページ

    Private mintCondPerPage As Short        '  最大条件数/ページ
    ''' <summary>
    ''' mintSidePage is the number of horizontal slices the conditions are split into, each printed
    ''' as its own run of pages.
    ''' </summary>
    Private mintSidePage As Short           '  サイドページ数(全条件を並べると何ページになるか)

    '   基本ファイル・システムデータ
    Private mstrEdition As String           '  編集記号(FILEKIND.EDITION)
    ''' <summary>
    ''' mstrTitle is also the text measured for mintStrHeight, so every row pitch depends on its
    ''' height at 10.5 points.
    ''' </summary>
    Private mstrTitle As String             '  表タイトル(SYSTEM.MESSAGE47)

    '  バージョン
    Private mstrVersion As String           '  バージョン履歴(RECIPE.CVERSION)
    Private mstrVersionDate As String       '  バージョン履歴拡張(ERECIPE.VERSIONDATE)

    '  実施日付行データ
    Private mstrDateItem As String          '  日付項目(SYSTEM.MESSAGE49)
    Private mstrDateDate As String          '  表の作成年月(YYYY/MM)

    '  COMMENT行データ
    Private mintCommentRows As Short        '  行数

    '  編集者,確認者の行データ
    Private mstrRefItem As String           '  確認者項目(SYSTEM.MESSAGE51)
    Private mstrRefName As String           '  確認者名前(USER.NAME)

    '  結果行データ
    Private mintConditions As Short         '  条件数(TSTRESULT.CSLNO)

    '  印刷データ(COMMENT,結果データ,備考データ他)
    Private mintResultRows As Short         '  行数
    ''' <summary>
    ''' The print loops read these arrays from index 1 up to their row counts, and they index the
    ''' data arrays as (row, condition).
    ''' </summary>
    Private mstrComment() As String         '  COMMENT内容
    Private mstrResultItem() As String      '  項目内容(漢字列)
    Private mstrResultUnit() As String      '  単位内容(漢字列)
    Private mstrResultData(,) As String     '  データ内容(条件数,行数に対応)

    '  備考データ
    Private mintRemarkRows As Short         '  行数
    Private mstrRemarkItem() As String      '  項目内容(漢字列)
    Private mstrRemarkUnit() As String      '  単位内容(漢字列)
    Private mstrRemarkData(,) As String     '  データ内容(条件数,行数に対応)

    ''' <summary>
    ''' Printer is created anew on each RcPrintOut run. Every other routine here draws on it, so
    ''' they work only while that run is in progress.
    ''' </summary>
    Private Printer As VB6.Printer          '  Ｐｒｉｎｔｅｒクラス定義

    '*******************************************************************
    '   機能   :   実施日,確認者行の印刷ルーチン
    '   入力   : NowRow 処理中出力行 New2ndPage が true の時は Rowsフィールドを含むこと
    '   出力   :
    '   備考   : Must be Called with refArray filled in. 修正 1993.02.19
    ' ********************************************************************

    Public Sub DateRefPrint(ByRef NowRow As Short)
        ' Advances the caller's row counter through ByRef, then prints the reference item at the
        ' left margin and the reference name right-aligned to mintUnitEndPosi. For example, NowRow
        ' 5 becomes 6 and, with mintStrHeight 250, prints at Y = 800 + 250 * 5 = 2050.
        Dim rowDim As Short
        NowRow = NowRow + 1
        rowDim = TopMargin + mintStrHeight * (NowRow - 1)

        '  印刷スタート位置設定
        Printer.CurrentX = LeftMargin
        Printer.CurrentY = rowDim

        Printer.Print(mstrRefItem) '   承認

        Printer.CurrentX = mintUnitEndPosi - Printer.TextWidth(mstrRefName)
        Printer.CurrentY = rowDim
        Printer.Print(mstrRefName)
    End Sub

    '*******************************************************************
    '   機能   :   フッダエリアを印刷するルーチン
    '   入力   :   page  印刷ページ
    '              totalpage 全印刷ページ
    '   出力   :
    '   備考   : Must be Called with refArray filled in. 修正 1993.02.19
    '           =========
    '         作成Ｙ／Ｍ   旧規格     新規格
    '   JAPANESE    9302       rc        rc*
    '   USA LOCAL   9302       rc        rc*
    '   ENGLAND     9409       rc        rc*
    '   EUROPEAN    9409       rc        rc*
    '   ASIA        9502       rc        rc*
    ' *******************************************************************

    Public Sub FooterPrint(ByRef NowPage As Short, ByRef TotalPage As Short)
        ' Draws a double rule above the footer, then the centred page number at 7 points, then
        ' FGyou4 and FGyou5 at the right and the edition, version and FGyou3/FGyou8 lines at the
        ' left at 6 points. Its last step calls VisualProp.
        Dim FGyou1 As String
        Dim FGyou2 As String
        Dim FGyou3 As String
        Dim FGyou4 As String
        Dim FGyou5 As String
        Dim FGyou6 As String
        Dim FGyou7 As String
        Dim FGyou8 As String

        Dim rowDim As Short
        Dim leftDim As Short
        Dim rightDim As Short


        Dim WRK_strPage As String

        Dim tmpstring As String, Aprno As String = String.Empty

        FGyou1 = String.Empty
        FGyou2 = String.Empty
        FGyou3 = String.Empty
        FGyou4 = String.Empty
        FGyou5 = String.Empty
        FGyou6 = String.Empty
        FGyou7 = String.Empty
        FGyou8 = String.Empty

        '   初期化

        leftDim = LeftMargin            '  左マージン
        rightDim = Printer.ScaleWidth - RightMargin
        ' Places the rule four and a half lines above the bottom margin. With ScaleHeight 16000
        ' and mintStrHeight 250, it falls at 16000 - 200 - 1125 - 20 = 14655, with the second
        ' stroke at 14695.
        rowDim = Printer.ScaleHeight - BottomMargin - mintStrHeight * 4.5 - 20
        Printer.Line(leftDim, rowDim, rightDim, rowDim)
        rowDim = rowDim + LineDist
        Printer.Line(leftDim, rowDim, rightDim, rowDim)


        '   ページ数表示
        Printer.FontSize = 7               '  フォントサイズ設定
        Printer.FontBold = False           '  非ボールド
        ' Str adds a leading space to non-negative numbers, so page 3 of 12 reads " 3 /  12".
        WRK_strPage = Str(NowPage) & " / " & Str(TotalPage)   '  現在ページ/全ページ数

        ' Centres within the printable width. With ScaleWidth 11000 and a text width of 500, X =
        ' 1500 + (11000 - 1500 - 1000 - 500) / 2 = 5500.
        leftDim = (LeftMargin + ((Printer.ScaleWidth - LeftMargin _
                                - RightMargin - Printer.TextWidth(WRK_strPage)) / 2)) '   中央寄せ
        rowDim = Printer.ScaleHeight - BottomMargin - mintStrHeight * 4
        Printer.CurrentX = leftDim
        Printer.CurrentY = rowDim
        Printer.Print(WRK_strPage)

        '  タイトル表示登録した複数行表示一行ずつ

        FooterWord(FGyou1, FGyou2, FGyou3, FGyou4, FGyou5, FGyou6, FGyou7, FGyou8)

        rowDim = Printer.TextHeight(FGyou4)

        ' Both lines share one X taken from the wider text, so the wider one ends exactly at the
        ' right margin and the other is left-aligned under or above it.
        If Printer.TextWidth(FGyou4) < Printer.TextWidth(FGyou5) Then
            leftDim = Printer.ScaleWidth - RightMargin - Printer.TextWidth(FGyou5)
        Else
            leftDim = Printer.ScaleWidth - RightMargin - Printer.TextWidth(FGyou4)
        End If
        rowDim = Printer.ScaleHeight - BottomMargin - mintStrHeight * 3
        Printer.CurrentX = leftDim
        Printer.CurrentY = rowDim
        Printer.Print(String.Format(FGyou4))

        Printer.CurrentX = leftDim
        ' Print moves CurrentY down one line, so FGyou5 lands directly below FGyou4, and only
        ' CurrentX has to be set again.
        Printer.Print(String.Format(FGyou5))

        '   第一行〜第三行まで項目+日付をそれぞれの行に表示

        Printer.FontSize = 6               '  フォントサイズ設定

        rowDim = Printer.TextHeight(FGyou1)
        leftDim = LeftMargin
        ' The left-hand block starts on the same row as FGyou4, three lines above the bottom
        ' margin, and each following Print moves down one line.
        rowDim = Printer.ScaleHeight - BottomMargin - mintStrHeight * 3

        Printer.CurrentX = leftDim
        Printer.CurrentY = rowDim
        Printer.Print(String.Format(FGyou1))

        Printer.CurrentX = leftDim
        ' Prints spaces only, leaving an empty row between FGyou1 and the version line.
        Printer.Print("          ")

        Printer.CurrentX = leftDim
        ' frmLeftString keeps in tmpstring the text after the first tab of mstrVersion, or the
        ' whole string when it has no tab.
        tmpstring = mstrVersion
        frmLeftString(tmpstring, Aprno)

        Printer.Print(String.Format(FGyou6 & " " & FGyou7 & " " & tmpstring))

        Printer.CurrentX = leftDim
        Printer.Print(String.Format(FGyou3))

        Printer.CurrentX = leftDim
        ' FGyou8 is the decrypted third line of dataenv.dat, built in FooterWord.
        Printer.Print(String.Format(FGyou8))

        '   元に戻す
        VisualProp()

    End Sub

    '
    '*******************************************************************
    '   機能   :   編集記号内容の取得( 2008.5.9 char1(300))
    '   入力   :
    '   出力   :
    '   備考   :
    ' *******************************************************************
    Public Sub FooterWord(ByRef FGyou1 As String,
                                        ByRef FGyou2 As String,
                                        ByRef FGyou3 As String,
                                        ByRef FGyou4 As String,
                                        ByRef FGyou5 As String,
                                        ByRef FGyou6 As String,
                                        ByRef FGyou7 As String,
                                        ByRef FGyou8 As String)

        ' Fills the eight footer strings. FGyou1 comes from characters of mstrEdition, FGyou2 from
        ' mstrVersionDate, FGyou3 to FGyou7 from modWordReading, and FGyou8 from an encrypted line
        ' in dataenv.dat.
        Dim hDll As Short
        Dim FGFile As String
        Dim FGTanto As String

        FGyou1 = String.Empty
        ' Builds FGyou1 from the 2nd character, a two-letter code chosen by the 8th character, and
        ' the 9th character. For example, "R", "N" and "1" give "RNP1". If the 8th character
        ' matches no case, no code is inserted, and a Mid past the end of the string adds nothing.
        FGyou1 = Mid(mstrEdition, 2, 1)

        Select Case Mid(mstrEdition, 8, 1)
            Case "N" 'JAPANESE
                FGyou1 = FGyou1 + "NP"
            Case "J" 'USA
                FGyou1 = FGyou1 + "JP"
            Case "U" 'ENGLAND
                FGyou1 = FGyou1 + "UP"
            Case "E" 'EUROPEAN
                FGyou1 = FGyou1 + "EP"
            Case "A" 'ASIA
                FGyou1 = FGyou1 + "AP"
        End Select

        FGyou1 = Trim(FGyou1 + Mid(mstrEdition, 9, 1))

        FGyou2 = mstrVersionDate

        ' FGyou3 through FGyou7 come from gstrSubWordFile through modWordReading with the numbers
        ' 508 to 512, in order.
        FGyou3 = modWordReading(gstrSubWordFile, 508)
        FGyou4 = modWordReading(gstrSubWordFile, 509)
        FGyou5 = modWordReading(gstrSubWordFile, 510)
        FGyou6 = modWordReading(gstrSubWordFile, 511)
        FGyou7 = modWordReading(gstrSubWordFile, 512)

        ' FreeFile supplies an unused file number. The relative path is resolved against the
        ' current directory, and the file must hold at least three lines, or LineInput fails at
        ' end of file.
        hDll = FreeFile()

        FileOpen(hDll, "dataenv.dat", OpenMode.Input)
        FGFile = LineInput(hDll)
        FGTanto = LineInput(hDll)
        FGyou8 = LineInput(hDll)
        ' FileClose with no arguments closes every file opened with FileOpen, not only this one.
        FileClose()

        ' The first line is converted with CByte and used as the DecryptPassword argument. It must
        ' be numeric and between 0 and 255, or the conversion throws.
        FGyou8 = DecryptPassword(CByte(FGFile), FGyou8)

    End Sub
    ''' <summary>
    ''' Splits tmpstring at its first tab: the text before the tab goes to LeftString and the text
    ''' after it goes back into tmpstring. With no tab, both are left unchanged. For example, "12"
    ''' &amp; vbTab &amp; "3.1" finds the tab at 3, giving LeftString "12" and tmpstring "3.1".
    ''' </summary>
    Public Sub frmLeftString(ByRef tmpstring As String, ByRef LeftString As String)
        Dim OPSNumPos As Short

        OPSNumPos = InStr(1, tmpstring, vbTab)

        If OPSNumPos = 0 Then
            Exit Sub
        Else
            LeftString = Left(tmpstring, OPSNumPos - 1)
            tmpstring = Right(tmpstring, Len(tmpstring) - OPSNumPos)
        End If
    End Sub
    '*******************************************************************
    '   機能   :   ヘッダエリアを印刷するルーチン
    '   入力   :
    '   出力   :
    '   備考   : Must be Called with refArray filled in. 修正 1993.02.19
    ' *******************************************************************

    Public Sub HeaderPrint()
        ' Prints the title at the top-left and mstrDateDate right-aligned on the same row, then a
        ' double rule below them.
        Dim rowDim As Short
        Dim leftDim As Short
        Dim rightDim As Short

        '  表タイトル表示

        Printer.CurrentX = LeftMargin
        Printer.CurrentY = TopMargin
        Printer.Print(mstrTitle)

        Printer.CurrentX = Printer.ScaleWidth - RightMargin - Printer.TextWidth(mstrDateDate)
        Printer.CurrentY = TopMargin
        Printer.Print(mstrDateDate)

        '  区切り線の表示(二重線)

        leftDim = LeftMargin
        rightDim = Printer.ScaleWidth - RightMargin
        ' With mintStrHeight 250, the first stroke is at 800 + 375 - 20 = 1155 and the second at
        ' 1195. The Double result is narrowed to Short because Option Strict is off.
        rowDim = TopMargin + mintStrHeight * 1.5 - 20
        Printer.Line(leftDim, rowDim, rightDim, rowDim)
        rowDim = rowDim + LineDist
        Printer.Line(leftDim, rowDim, rightDim, rowDim)
    End Sub

    '*******************************************************************
    '   機能   :   ＲＣＰの印刷ルーチン
    '   入力   :
    '   出力   :
    '   備考   : Must be Called with refArray filled in. 修正 1993.02.19
    ' *******************************************************************

    Public Sub RcPrintOut()
        ' Computes the layout, pre-counts the total pages for the "n / total" footer, then prints
        ' each side page. Each side page holds the header, comments, reference row, condition
        ' numbers, result rows and remark rows, and breaks to a new page whenever PrintLine
        ' reaches mintRowsPerPage.
        Dim sidePage As Short                  '  サイドページ(カウンタ)
        Dim mainPage As Short                  '  ページカウンタ
        Dim printPage As Short                 '  総計ページ
        Dim i As Short, k As Short             '  ワークカウンタ
        Dim ColPos As Short                    '  カラム位置(Current Column No.)
        Dim RowPos As Short                    '  行位置(Current Row No.)
        Dim DataPos As Short                   '  データ印刷位置(Current Column No.)
        Dim PrintLine As Short                 '  印刷行

        Dim OPSNumPos As Short

        '  プリンタ宣言
        Printer = New VB6.Printer
        ' DocumentName labels the job in the print queue.
        Printer.DocumentName = "RECIPW"               '  プリンタで確認できるようにドキュメント名を指定

        '  定数の設定

        PrintArraySetting()                                '  配列への内容設定

        '  元に戻す
        VisualProp()

        '  汎用変数値の設定
        mintStrHeight = Printer.TextHeight(mstrTitle)      '  標準的文字の大きさ(縦)を入れる

        ' Rounds up: 12 conditions at 5 per page give 3 side pages, 1 condition at 11 per page gives 1.
        mintSidePage = -VB.Int(-mintConditions / mintCondPerPage) '  サイドページ数
        '  最大行数/ページ
        Dim ColumnFooter As Short = 3
        ' Row capacity is the usable height divided by the line height, minus the footer rows and
        ' three more. With ScaleHeight 16000 and mintStrHeight 250, this gives Int(15000 / 250) -
        ' 5 - 3 = 52.
        mintRowsPerPage = VB.Int((Printer.ScaleHeight - TopMargin - BottomMargin) / mintStrHeight) - FooterRows _
                - ColumnFooter

        '  印刷総ページ数(サイドページ数*行数分のページ数)
        printPage = 1
        ' This count repeats the print loop's row arithmetic without printing. For example, with 2
        ' comment rows it starts at 7, and with 52 rows per page, 50 result rows break before the
        ' 46th, so one condition slice needs 2 pages.
        PrintLine = HeaderRows + mintCommentRows + 3
        For i = 1 To mintResultRows
            If PrintLine >= mintRowsPerPage Then
                printPage = printPage + 1
                PrintLine = 2
            End If
            PrintLine = PrintLine + 1
        Next
        PrintLine = PrintLine + 1
        For i = 1 To mintRemarkRows
            If PrintLine >= mintRowsPerPage Then
                printPage = printPage + 1
                PrintLine = 2
            End If
            PrintLine = PrintLine + 1
        Next
        ' Every side page repeats the same row layout, so 2 pages per slice across 3 side pages
        ' gives 6 in total.
        printPage = printPage _
                * mintSidePage

        '  全体ページカウンタ・サイドページカウンタ設定

        ColPos = 0
        mainPage = 0

        For sidePage = 1 To mintSidePage
            '  サイドページ印刷の時は、最初の項目はＣＯＭＭＥＮＴ,確認者,承認者行以下とする
            mainPage = mainPage + 1             '  印刷開始ページセット
            If Not sidePage = 1 Then
                Printer.NewPage()               '  改ページ　・　通常印字設定
            End If
            ' Selects the slice of conditions for this side page and clamps the last slice. For
            ' example, 12 conditions at 5 per page give 1–5, 6–10 and 11–12.
            OPSNumPos = ColPos + 1
            ColPos = OPSNumPos + mintCondPerPage - 1
            If ColPos > mintConditions Then
                ColPos = mintConditions
            End If

            '  ヘッダ部の印刷ルーチン

            HeaderPrint()
            ' Only the first page of each side page carries the comments and the reference row.
            ' Continuation pages get the header alone.
            PrintLine = HeaderRows
            For i = 1 To mintCommentRows
                PrintLine = PrintLine + 1
                Printer.CurrentX = LeftMargin
                Printer.CurrentY = TopMargin + mintStrHeight * (PrintLine - 1)
                Printer.Print(mstrComment(i))
            Next
            ' Skips one row, and DateRefPrint advances one more before printing, which is the "+
            ' 3" assumed in the page count.
            PrintLine = PrintLine + 1
            DateRefPrint(PrintLine)               '   実施日以下の印刷

            '  結果部の日付印刷

            PrintLine = PrintLine + 1
            DataPos = mintUnitEndPosi
            ' Editions whose gstrEdition starts with "Erus" shift every data column right by 500.
            If Mid(gstrEdition, 1, 4) = "Erus" Then DataPos = DataPos + 500
            RowPos = TopMargin + mintStrHeight * (PrintLine - 1)


            ' Numbers the conditions of this slice, right-aligned to each data column edge at
            ' mintUnitEndPosi plus n times dataTab, plus 500 for the editions that shift the data.
            For i = OPSNumPos To ColPos
                DataPos = DataPos + dataTab
                Printer.CurrentX = DataPos - Printer.TextWidth(CStr(i))
                Printer.CurrentY = RowPos
                Printer.Print(CStr(i))
            Next

            '  結果データの印刷

            For i = 1 To mintResultRows
                ' Before a row that would pass the capacity, the current page gets its footer and
                ' a new page starts with the header only. The rows then continue from row 3.
                If PrintLine >= mintRowsPerPage Then
                    FooterPrint(mainPage, printPage)
                    mainPage = mainPage + 1
                    Printer.NewPage()
                    HeaderPrint()
                    PrintLine = 2
                End If
                PrintLine = PrintLine + 1
                RowPos = TopMargin + mintStrHeight * (PrintLine - 1)

                Printer.CurrentX = LeftMargin
                Printer.CurrentY = RowPos
                Printer.Print(mstrResultItem(i))

                If Mid(gstrEdition, 1, 4) = "Erus" Then
                    Printer.CurrentX = mintUnitEndPosi - Printer.TextWidth(mstrResultUnit(i)) + 500
                Else
                    Printer.CurrentX = mintUnitEndPosi - Printer.TextWidth(mstrResultUnit(i))
                End If
                Printer.CurrentY = RowPos
                Printer.Print(mstrResultUnit(i))

                DataPos = mintUnitEndPosi
                For k = OPSNumPos To ColPos
                    ' The 500 shift is added once, at the first column of the slice, so each later
                    ' column keeps the same offset as the condition numbers above it.
                    If Mid(gstrEdition, 1, 4) = "Erus" And k = OPSNumPos Then
                        DataPos = DataPos + dataTab + 500
                    Else
                        DataPos = DataPos + dataTab
                    End If
                    Printer.CurrentX = DataPos - Printer.TextWidth(mstrResultData(i, k))
                    Printer.CurrentY = RowPos
                    Printer.Print(mstrResultData(i, k))
                Next
            Next

            '  備考行の印刷

            PrintLine = PrintLine + 1

            For i = 1 To mintRemarkRows
                If PrintLine >= mintRowsPerPage Then
                    FooterPrint(mainPage, printPage)
                    mainPage = mainPage + 1
                    Printer.NewPage()
                    HeaderPrint()
                    PrintLine = 2
                End If
                PrintLine = PrintLine + 1
                RowPos = TopMargin + mintStrHeight * (PrintLine - 1)

                Printer.CurrentX = LeftMargin
                Printer.CurrentY = RowPos
                Printer.Print(mstrRemarkItem(i))

                ' Applies the same 500 shift to remark units as to result units.
                Printer.CurrentX = mintUnitEndPosi - Printer.TextWidth(mstrRemarkUnit(i)) + IIf(Mid(gstrEdition, 1, 4) = "Erus", 500, 0)
                Printer.CurrentY = RowPos
                Printer.Print(mstrRemarkUnit(i))

                DataPos = mintUnitEndPosi
                If Mid(gstrEdition, 1, 4) = "Erus" Then DataPos = DataPos + 500
                For k = OPSNumPos To ColPos
                    DataPos = DataPos + dataTab
                    Printer.CurrentX = DataPos - Printer.TextWidth(mstrRemarkData(i, k))
                    Printer.CurrentY = RowPos
                    Printer.Print(mstrRemarkData(i, k))
                Next
            Next

            ' Closes the last page of each side page. mainPage is not reset between side pages, so
            ' page numbers run on continuously up to printPage.
            FooterPrint(mainPage, printPage)    '  フッタ部の印刷ルーチン(以降)

        Next

        '  印刷の終了(ドキュメントなどの印刷を終了)

        Printer.EndDoc()
        GetAppPath()

    End Sub

    '*******************************************************************
    '   機能   :   描画時の変数をリセット
    '   入力   :
    '   出力   :
    '   備考   :
    ' *******************************************************************

    Sub VisualProp()
        ' ドローオブジェクトラインのデフォルト設定

        Printer.DrawWidth = 3              '  描画線幅を太く
        Printer.DrawStyle = 0              '  線スタイルは実線

        Printer.FontSize = 10.5#            '  フォントサイズ設定
        Printer.FontBold = False           '  非ボールド
        ' 2001.01.29 -----1（斜)
        Printer.FontItalic = False         '  非傾斜
        Printer.FontStrikethru = False     '  取り消し線なし
        Printer.FontUnderline = False      '  非下線
    End Sub


End Module
End Namespace
