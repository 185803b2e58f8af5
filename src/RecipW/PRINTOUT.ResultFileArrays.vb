Option Strict Off
Option Explicit On

Namespace RecipW
Partial Module PRINTOUT

    '*******************************************************************
    '   機能   :   印刷内容を datarres.tmp から配列へ設定
    '   備考   :   1行目 編集記号, 2行目 表タイトル, 3行目 項目 TAB バージョン TAB 日付,
    '              <Data> までは COMMENT, <Data> の次の2行は日付と冷媒, <Remarks> までは
    '              結果, 以降は備考。各行は 項目 TAB 単位 TAB 条件1 TAB 条件2 ...
    ' *******************************************************************
    Public Sub PrintArraySetting()
        Dim intFile As Short
        Dim strLine As String
        Dim strField() As String
        Dim lstComment As New List(Of String)
        Dim lstResult As New List(Of String())
        Dim lstRemark As New List(Of String())
        Dim lstNow As List(Of String()) = Nothing      '  <Data> までは Nothing
        Dim i As Short
        Dim sngWidth() As Single                        '  項目,単位,データの最大幅

        intFile = FreeFile()
        FileOpen(intFile, conResultFile, OpenMode.Input)
        mstrEdition = LineInput(intFile)
        mstrTitle = LineInput(intFile)
        strField = Split(LineInput(intFile), vbTab)
        ' FooterPrint prints the part after the first tab, so the date is kept apart.
        mstrVersion = strField(0) & vbTab & strField(1)
        mstrVersionDate = strField(2)
        Do Until EOF(intFile)
            strLine = LineInput(intFile)
            If strLine = "<Data>" Then
                lstNow = lstResult
            ElseIf strLine = "<Remarks>" Then
                lstNow = lstRemark
            ElseIf lstNow Is Nothing Then
                If strLine <> "" Then lstComment.Add(strLine)
            Else
                lstNow.Add(Split(strLine, vbTab))
            End If
        Loop
        FileClose(intFile)

        mintCommentRows = lstComment.Count
        ReDim mstrComment(mintCommentRows)
        For i = 1 To mintCommentRows
            mstrComment(i) = lstComment(i - 1)
        Next

        '  日付と冷媒は見出しに印刷する
        mstrDateItem = lstResult(0)(0)
        mstrDateDate = lstResult(0)(1)
        mstrRefItem = lstResult(1)(0)
        mstrRefName = lstResult(1)(1)
        lstResult.RemoveRange(0, 2)

        '  条件数は結果行のデータ列数の最大
        mintConditions = 0
        For Each strField In lstResult
            If UBound(strField) - 1 > mintConditions Then mintConditions = UBound(strField) - 1
        Next

        VisualProp()
        ReDim sngWidth(2)
        PrintRowsSetting(lstResult, mintResultRows, mstrResultItem, mstrResultUnit, mstrResultData, sngWidth)
        PrintRowsSetting(lstRemark, mintRemarkRows, mstrRemarkItem, mstrRemarkUnit, mstrRemarkData, sngWidth)

        '  単位の右端は 項目幅 + 項目タブ + 単位幅、データ巾は 500 か 1000
        mintUnitEndPosi = LeftMargin + sngWidth(0) + TabSpaceItem + sngWidth(1)
        If sngWidth(2) + Printer.TextWidth(" ") <= TabSpaceMin Then dataTab = TabSpaceMin Else dataTab = TabSpaceMax
        '  1 ページの条件数は単位の右からページ右余白までに入るデータ巾の数
        mintCondPerPage = Int((Printer.ScaleWidth - RightMargin - mintUnitEndPosi) / dataTab)
    End Sub

    ''' <summary>
    ''' Copies rows into item, unit and data(row, condition) arrays from index 1 ("" where a row is
    ''' short) and widens sngWidth to the widest item, unit and data text. Text lines without a tab
    ''' (limit and reference notes) do not widen the item column.
    ''' </summary>
    Private Sub PrintRowsSetting(ByRef lstRows As List(Of String()), ByRef intRows As Short, ByRef strItem() As String, ByRef strUnit() As String, ByRef strData(,) As String, ByRef sngWidth() As Single)
        Dim i As Short, k As Short
        Dim strField() As String

        intRows = lstRows.Count
        ReDim strItem(intRows)
        ReDim strUnit(intRows)
        ReDim strData(intRows, mintConditions)
        For i = 1 To intRows
            strField = lstRows(i - 1)
            If UBound(strField) > 0 Then sngWidth(0) = Math.Max(sngWidth(0), Printer.TextWidth(strField(0)))
            ReDim Preserve strField(mintConditions + 1)
            strItem(i) = strField(0)
            strUnit(i) = strField(1) & ""
            sngWidth(1) = Math.Max(sngWidth(1), Printer.TextWidth(strUnit(i)))
            For k = 1 To mintConditions
                strData(i, k) = strField(k + 1) & ""
                sngWidth(2) = Math.Max(sngWidth(2), Printer.TextWidth(strData(i, k)))
            Next
        Next
    End Sub

End Module
End Namespace
