' Projects are kept in the text file ALLFILE.DAT, one line per project, and this module creates,
' lists, reads, rewrites and deletes those lines. Each line holds fields separated by single
' spaces. Fields 0 to 5 are the project id, user name, company, project name, area and a
' timestamp, and the project values follow from field 6 on. Every field is escaped with
' ReplaceSpace when written and decoded with ReplaceToSpace when read, so splitting a line on
' spaces gives exactly its fields. Update and delete write a temporary file, delete the original
' and rename the temporary file into its place. Each routine calls GetAppPath before it opens a
' file.
Imports CalroLio.Common

Namespace Project
    ''' <summary>
    ''' プロジェクト用ファイル操作
    ''' </summary>
    Module basProjectFile

        ''' <summary>
        ''' Relative file name, so it is resolved against the current directory when a file is
        ''' opened.
        ''' </summary>
        Public mcstrFileName As String = "ALLFILE.DAT"
        ''' <summary>
        ''' Holds the rewritten content in UpdateProject and DeleteProject until it replaces the
        ''' main file.
        ''' </summary>
        Public mcstrTmpFileName As String = "ALLFILETEMP.DAT"

        ''' <summary>
        ''' プロジェクト作成
        ''' </summary>
        Public Function CreateProject(ByVal strProjectId As String, _
                                      ByVal strUserName As String, _
                                      ByVal strCompany As String, _
                                      ByVal strProject As String, _
                                      ByVal strArea As String, _
                                      ByRef varValues() As String) As Boolean
            '呼び出し元    : GSP010 プッシュボタンコマンドクリックイベント
            'モジュール    : プロジェクト作成

            Dim strCreateProject As String
            Dim strDateTime As String
            Dim strSpace As String

            strCreateProject = String.Empty
            strDateTime = String.Empty

            strSpace = " "

            ' The timestamp is escaped like the other fields, because any space in it would
            ' otherwise split it into two fields.
            strDateTime = DateTime.Now.ToString

            ' These parameters are ByVal, so only the local copies are escaped and the caller's
            ' strings stay as they were.
            ReplaceSpace(strProjectId)
            ReplaceSpace(strUserName)
            ReplaceSpace(strCompany)
            ReplaceSpace(strProject)
            ReplaceSpace(strArea)
            ReplaceSpace(strDateTime)

            ' These are the six header fields at positions 0 to 5, which GetProjectList later
            ' reads back by position.
            strCreateProject = String.Concat(strProjectId, strSpace)
            strCreateProject = String.Concat(strCreateProject, strUserName, strSpace)
            strCreateProject = String.Concat(strCreateProject, strCompany, strSpace)
            strCreateProject = String.Concat(strCreateProject, strProject, strSpace)
            strCreateProject = String.Concat(strCreateProject, strArea, strSpace)
            strCreateProject = String.Concat(strCreateProject, strDateTime)

            Dim intPos As Integer
            ' The values become fields 6 onward. Each element is escaped in place, so the caller's
            ' array holds escaped text afterwards. An empty array gives a line with only the six
            ' header fields.
            For intPos = 0 To varValues.Length - 1 Step 1

                ReplaceSpace(varValues(intPos))
                strCreateProject = String.Concat(strCreateProject, strSpace, varValues(intPos))

            Next

            '新規ファイル書き込み
            On Error GoTo errHandl

            Call GetAppPath()

            Dim sw As IO.StreamWriter

            ' Append mode creates the file if it is absent and adds the line at the end. Nothing
            ' checks for an existing id, so duplicate ids can appear; GetProject returns the first
            ' one.
            sw = New IO.StreamWriter(mcstrFileName, True, System.Text.Encoding.UTF8)

            sw.WriteLine(strCreateProject)
            sw.Flush()
            sw.Close()
            sw = Nothing

            Return True

errHandl:

            ' Any failure while opening or writing the file ends here and returns False.
            Return False

        End Function

        ''' <summary>
        ''' プロジェクト一覧を取得
        ''' </summary>
        Public Function GetProjectList() As List(Of String())
            '呼び出し元    : GSP010 load
            'モジュール    : プロジェクト一覧を取得

            Dim strLine As String = String.Empty
            Dim arrRecord As String()

            '一覧ソート用配列
            Dim arrList(7) As String
            Dim listProjectList As New List(Of String())
            Dim strArea As String


            '例：
            '79554 ユーザー名 会社名 設置場所 間名称 スクリュー単段 単ＳＣＲＷ_H_鉛直方向_Ｐ 無管理型.....

            On Error GoTo errHandl

            Call GetAppPath()

            Dim sr As IO.StreamReader
            sr = New IO.StreamReader(mcstrFileName, System.Text.Encoding.UTF8)

            ' The loop runs while Peek reports another character, which is one line per pass until
            ' the end of the file.
            Do While sr.Peek > 0

                strLine = sr.ReadLine()

                ' Escaping means no field contains a raw space, so each array index equals the
                ' field position.
                arrRecord = strLine.Split(" "c)

                ' The area is decoded before it is compared with the case labels, which are plain
                ' text.
                ReplaceToSpace(arrRecord(4))

                strArea = arrRecord(4)
                ' The buffer is cleared so that slots 6 and 7, when this record leaves them unset,
                ' are Nothing rather than values from the previous record.
                Array.Clear(arrList, 0, arrList.Length)

                For intPos As Integer = 0 To 7

                    ' Slots 6 and 7 come from area-specific field positions. For example, the
                    ' screw combination area takes fields 321 and 322, while the screw single
                    ' areas fill only slot 6 from field 321.
                    If intPos = 6 Or intPos = 7 Then

                        Select Case strArea

                            Case "スクリュー単段", "スクリュー単機２段機"

                                If intPos = 6 Then
                                    '単ＳＣＲＷ→汎用機種(AI)→アイテム1(FY)
                                    ReplaceToSpace(arrRecord(321))
                                    arrList(intPos) = arrRecord(321)
                                End If

                            Case "レシプロ単段", "レシプロ単機二段"

                                If intPos = 6 Then
                                    '単シングル→汎用機種(DN)→アイテム1(EQ)
                                    ReplaceToSpace(arrRecord(173))
                                    arrList(intPos) = arrRecord(173)
                                End If

                            Case "スクリュー組合せ２段機"

                                '組ＳＣＲＷ→汎用機種(AI)→アイテム1(FY)
                                If intPos = 6 Then
                                    ReplaceToSpace(arrRecord(321))
                                    arrList(intPos) = arrRecord(321)
                                End If

                                '組ＳＣＲＷ→汎用機種(AI)→アイテム2(FZ)
                                If intPos = 7 Then
                                    ReplaceToSpace(arrRecord(322))
                                    arrList(intPos) = arrRecord(322)
                                End If

                            Case "レシプロ組合せ二段"

                                '組シングル→汎用機種(B)→アイテム1(EI)
                                If intPos = 6 Then
                                    ReplaceToSpace(arrRecord(127))
                                    arrList(intPos) = arrRecord(127)
                                End If

                                '組シングル→汎用機種(C)→アイテム2(EJ)
                                If intPos = 7 Then
                                    ReplaceToSpace(arrRecord(128))
                                    arrList(intPos) = arrRecord(128)
                                End If

                            ' An unrecognised area leaves slots 6 and 7 as Nothing.
                            Case Else
                                'とりあえずブランク
                        End Select

                    Else

                        ' Slots 0 to 5 are copied from the same field positions.
                        ReplaceToSpace(arrRecord(intPos))
                        arrList(intPos) = arrRecord(intPos)

                    End If

                Next

                ' ToArray adds a copy. Without it every list entry would be the same reused buffer
                ' and would show the last record.
                listProjectList.Add(arrList.ToArray)

            Loop

            sr.Close()
            sr = Nothing
            ' An empty file returns Nothing, the same as an error, so callers must test for
            ' Nothing rather than for an empty list.
            If listProjectList.Count = 0 Then Return Nothing

            Return listProjectList

errHandl:

            ' A line too short for a referenced index raises an error that jumps here, so the
            ' whole list is discarded.
            Return Nothing
        End Function

        ''' <summary>
        ''' プロジェクトを取得する
        ''' </summary>
        Public Function GetProject(ByVal strProjectId As String) As String()

            '呼び出し元    : GSP010 プロジェクト選択イベント
            'モジュール    : プロジェクトを取得する

            Dim strRecord As String() = Nothing
            Dim Records As String() = Nothing

            Dim sr As IO.StreamReader

            On Error GoTo errHandl

            Call GetAppPath()

            sr = New IO.StreamReader(mcstrFileName, System.Text.Encoding.UTF8)
            Do While sr.Peek > 0

                ' The split follows the same field layout that CreateProject writes.
                strRecord = sr.ReadLine.Split(" "c)

                ReplaceToSpace(strRecord(0))

                ' The stored id is decoded, so strProjectId is compared in plain form.
                If strRecord(0) = strProjectId Then
                    ' The upper bound is Length - 7, which gives Length - 6 elements. For example,
                    ' a 10-field line gives four values taken from fields 6 to 9.
                    ReDim Records(strRecord.Length - 7)

                    For index As Integer = 6 To strRecord.Length - 1

                        ReplaceToSpace(strRecord(index))
                        Records(index - 6) = strRecord(index)

                    Next

                    ' Only the first matching line is used.
                    Exit Do

                End If

            Loop
            sr.Close()
            sr = Nothing

            ' This returns the values in the same order they were passed to CreateProject, or
            ' Nothing when no line matched.
            Return Records

errHandl:

            Return Nothing

        End Function

        ''' <summary>
        ''' プロジェクト上書き
        ''' </summary>
        Public Function UpdateProject(ByVal strProjectId As String, _
                                      ByVal strUserName As String, _
                                      ByVal strCompany As String, _
                                      ByVal strProject As String, _
                                      ByVal strArea As String, _
                                      ByRef arrFileData() As String) As Boolean

            '呼び出し元    : GSP010　更新ボタンクリック時
            'モジュール    : プロジェクト上書き
            '処理概要      : 更新処理
            '                1、既存全ファイル用データ（ALLFILE.DAT）よりファイルデータを読み込む
            '                2、既存全ファイルデータに更新（一時ファイル作成しファイルデータが更新後情報になる）

            Dim strData As String
            Dim arrLine As String()
            Dim srReader As IO.StreamReader
            Dim swWriter As IO.StreamWriter

            strData = String.Empty

            '更新時刻の設定
            Dim strUpdateTime As String = DateTime.Now.ToString

            ' The new header is escaped here, and the stored timestamp is replaced by the time of
            ' the update.
            ReplaceSpace(strProjectId)
            ReplaceSpace(strUserName)
            ReplaceSpace(strCompany)
            ReplaceSpace(strProject)
            ReplaceSpace(strArea)
            ReplaceSpace(strUpdateTime)

            Dim strRecord As String
            strRecord = String.Concat(strProjectId, " ", _
                                      strUserName, " ", _
                                      strCompany, " ", _
                                      strProject, " ", _
                                      strArea, " ", _
                                      strUpdateTime)

            Dim intPos As Integer

            On Error GoTo errHandl

            Call GetAppPath()

            '既にテンポラリがある場合削除
            If IO.File.Exists(mcstrTmpFileName) Then
                ' The writer below opens in append mode, so leftover content in the temporary file
                ' would otherwise precede the copied lines.
                IO.File.Delete(mcstrTmpFileName)
            End If

            srReader = New IO.StreamReader(mcstrFileName, System.Text.Encoding.UTF8)
            swWriter = New IO.StreamWriter(mcstrTmpFileName, True, System.Text.Encoding.UTF8)

            Do While srReader.Peek > 0

                strData = srReader.ReadLine()
                arrLine = strData.Split(" "c)
                ' Only the id is decoded, for the comparison. The line itself is copied or
                ' replaced as raw text.
                ReplaceToSpace(arrLine(0))

                If arrLine(0).Equals(strProjectId) Then
                    ' The values are appended to the new header. Each element is escaped in place
                    ' in the caller's array.
                    For intPos = 0 To arrFileData.Length - 1
                        ReplaceSpace(arrFileData(intPos))
                        strRecord = String.Concat(strRecord, " ", arrFileData(intPos))

                    Next
                    swWriter.WriteLine(strRecord)
                    swWriter.Flush()
                Else
                    ' Non-matching lines are copied verbatim, with no decoding or re-escaping.
                    swWriter.WriteLine(strData)
                    swWriter.Flush()
                End If

            Loop

            ' Both streams are closed before the delete and rename, because open streams would
            ' keep the files in use.
            srReader.Close()
            swWriter.Close()
            swWriter = Nothing
            srReader = Nothing

            ' The original is removed first so that the rename has no existing file in its way.
            If IO.File.Exists(mcstrFileName) Then
                IO.File.Delete(mcstrFileName)
            End If

            Rename(mcstrTmpFileName, mcstrFileName)

            ' True is also returned when no line matched, in which case the file is rewritten
            ' unchanged.
            Return True

errHandl:

            Return False

        End Function

        ''' <summary>
        ''' プロジェクト削除
        ''' </summary>
        Public Function DeleteProject(ByVal strProjectId As String) As Boolean

            Dim arrFileData As String() = Nothing
            Dim listFileData As New List(Of String)
            Dim srReader As IO.StreamReader
            Dim swWriter As IO.StreamWriter
            Dim strData As String
            Dim arrRecord As String()
            Dim intCnt As Integer

            strData = String.Empty

            On Error GoTo errHandl

            Call GetAppPath()

            srReader = New IO.StreamReader(mcstrFileName, System.Text.Encoding.UTF8)

            Do While srReader.Peek > 0
                strData = srReader.ReadLine
                arrRecord = strData.Split(" "c)
                ReplaceToSpace(arrRecord(0))
                ' Every line with this id is dropped, not only the first one.
                If arrRecord(0).Equals(strProjectId) Then
                    Continue Do
                Else
                    listFileData.Add(strData)
                End If

            Loop

            srReader.Close()
            srReader = Nothing

            ' Overwrite mode discards any old temporary file content, so the list is written out
            ' alone.
            swWriter = New IO.StreamWriter(mcstrTmpFileName, False, System.Text.Encoding.UTF8)

            For intCnt = 0 To listFileData.Count - 1

                swWriter.WriteLine(listFileData(intCnt))

            Next
            swWriter.Close()
            swWriter = Nothing

            ' Deleting and then renaming replaces the main file with the filtered copy. It returns
            ' True even if nothing was removed.
            If IO.File.Exists(mcstrFileName) Then
                IO.File.Delete(mcstrFileName)
            End If

            Rename(mcstrTmpFileName, mcstrFileName)

            Return True

errHandl:

            Return False

        End Function

        ''' <summary>
        ''' スペース置換文字
        ''' </summary>
        Private Sub ReplaceSpace(ByRef strData As String)
            ' The % sign is escaped first so that the % in the later %20 and %CRLF codes is not
            ' escaped again. For example, "a%20 b" becomes "a%2520%20b".
            strData = strData.Replace("%", "%25")
            strData = strData.Replace(" ", "%20")
            strData = strData.Replace(vbCrLf, "%CRLF")
        End Sub

        ''' <summary>
        ''' スペースを置換文字から元に戻す
        ''' </summary>
        Private Sub ReplaceToSpace(ByRef strData As String)
            ' The codes are undone in reverse order, with %25 last. For example, "a%2520%20b"
            ' becomes "a%2520 b" and then "a%20 b", matching the original text.
            strData = strData.Replace("%CRLF", vbCrLf)
            strData = strData.Replace("%20", " ")
            strData = strData.Replace("%25", "%")
        End Sub
    End Module
End Namespace
