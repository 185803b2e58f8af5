' Looks up user-facing text in per-country data files: captions and messages are read from files
' keyed by line prefix, and other categories can be opened in Notepad. GetWordFileName turns a
' category constant plus fixed-position fields of basGlobal.gstrEdition into a bare file name.
' ProcessNumber turns a number into the four-character line key that the readers compare against.
' CaptionDRAVIDOR returns the text of one keyed line, while MsgDRAVIDOR collects a title, a MsgBox
' style and body lines lying between two consecutive keys. Read failures fall back to placeholder
' text instead of raising to the caller.
Option Strict On
Option Explicit On
Option Infer Off

Namespace Common
Module basWord

	'データファイル名（大項目and国）
	Public Const gcstrCAP As String = "Cap"
	Public Const gcstrSTA As String = "Sta"
	Public Const gcstrVER As String = "Ver"
	Public Const gcstrMSG As String = "Msg"
	Public Const gcstrINS As String = "Ins"
	Public Const gcstrHIS As String = "His"


	''ファイルをオープンアプリケーションのID
	Public glngMyAppID As Integer

	'************************************************************
	'名称: キャプション文字列取得処理
	'機能: 指定番号の文字列を返す
	'戻値: キャプション文字列
	'引数: aintNum - (I) メッセージ番号
	'作成: 2007/07/27
	'備考: なし
	'************************************************************
	Function CaptionDRAVIDOR(ByRef aintNum As Short) As String

		Dim datNo As Short
		Dim strData As String = String.Empty
		Dim strCapNo As String
		Dim strFile As String
		Dim strCap As String

		'******************************************************
		'データファイルからキャプション文字列を読み込む
		'******************************************************
		strCapNo = ProcessNumber(aintNum)

		'ファイル名の取得
		strFile = GetWordFileName(gcstrCAP)

		' The handler is armed only after the key and file name are built, so failures while
		' opening or reading the file end in the "..." fallback.
		On Error GoTo ERR_JUMP

		basCommon.GetAppPath()

		'データファイルオープン
		datNo = CShort(FreeFile())

		FileOpen(datNo, strFile, OpenMode.Input)

		' Scans line by line for the first line whose first four characters equal the key; for
		' example 42 becomes "042:", which matches a line beginning "042:".
		Do Until EOF(datNo)
			'１行読み込み
			strData = LineInput(datNo)

			'キャプション番号をチェック
			If Left(strData, 4) = Left(strCapNo, 4) Then
				Exit Do
			End If
		Loop

		'データファイルクローズ
		FileClose(datNo)

		'全てのデータを読み終わった場合は例外を発生
		If Left(strData, 4) <> Left(strCapNo, 4) Then
			'エラー処理へジャンプ
			Error Err.Number
		End If

		'キャプション文字列を取得
		strCap = Mid(strData, 6, Len(strData))

' The normal path and the error path both end here, and after an error strCap holds "...". The
' text starts at character 6, so the four-character key and the one character after it are
' dropped.
EXIT_JUMP:
		CaptionDRAVIDOR = strCap

		Exit Function
ERR_JUMP:

		strCap = "..."
		Resume EXIT_JUMP

	End Function

	'************************************************************
	'名称: データファイル名取得処理
	'機能: 引数に該当するデータファイル名を返す
	'戻値: データファイル名
	'引数: 指定の文字列 - (I) キャプション
	'                   メッセージ
	'                   終了文字列
	'                   バージョン
	'作成: 2007/07/27
	'備考: なし
	'************************************************************
	Function GetWordFileName(ByRef astrObject As String) As String

		Dim strFileNameJPN As String = String.Empty
		Dim strFileNameUS As String = String.Empty
		Dim strFileNameRUS As String = String.Empty
		Dim strTarget As String
		Dim strVG As String = String.Empty
		Dim strFullFileName As String = ""
		strTarget = astrObject  '対象のObjectを設定

		'大項目ごとのファイルを選択
		If strTarget = gcstrSTA Then
			strFileNameJPN = "mstarjp.dat"
			strFileNameUS = "mstarus.dat"
			strFileNameRUS = "mstarrus.dat"

		ElseIf strTarget = gcstrVER Then

			'国ごとにファイルを選択
			If Mid(basGlobal.gstrEdition, 6, 4) = "Wjpn" Then
				'慣用名を取得
				strVG = Mid(basGlobal.gstrEdition, 21, 4)
				'ヨーロッパで慣用名ならば日本語のファイルを戻す
				If strVG = "Lfac" Then
					' Within Ver, further fields of gstrEdition pick the single name for the
					' current country: characters 21–24, plus 16–19 and 11–14 for "Wusa".
					' Combinations that are not listed leave every name empty.
					strFileNameJPN = "mverjp.dat"
					'中部ヨーロッパならば
				ElseIf strVG = "Leur" Then
					strFileNameJPN = "mverjp_me.dat"
				End If
				'USAの場合
			ElseIf Mid(basGlobal.gstrEdition, 6, 4) = "Wusa" Then
				'通常タイプか訪問着の判定
				If Mid(basGlobal.gstrEdition, 16, 4) = "Umyk" Then
					'版を取得
					strVG = Mid(basGlobal.gstrEdition, 21, 4)
					'慣用であればVGの英語パッケージを戻す
					If strVG = "Lfac" Then
						strFileNameUS = "mverus.dat"
						'中部ヨーロッパならば
					ElseIf strVG = "Leur" Then
						strFileNameUS = "mverus_me.dat"
						'USAならば
					ElseIf strVG = "Lusa" Then
						strFileNameUS = "mverus_usa.dat"
					End If
					'訪問着の場合
				ElseIf Mid(basGlobal.gstrEdition, 16, 4) = "Upcg" Then
					'版を取得
					strVG = Mid(basGlobal.gstrEdition, 21, 4)
					'慣用でUSAであればUSAのファイルを指定
					If strVG = "Lfac" Then
						If Mid(basGlobal.gstrEdition, 11, 4) = "Pjpn" Then
							strFileNameUS = "mverusp_j.dat"
						ElseIf Mid(basGlobal.gstrEdition, 11, 4) = "Pusa" Then
							strFileNameUS = "mverusp.dat"
						End If
						'中部ヨーロッパならば
					ElseIf strVG = "Leur" Then
						strFileNameUS = "mverusp_me.dat"
						'USAならば
					ElseIf strVG = "Lusa" Then
						strFileNameUS = "mverusp_usa.dat"
					ElseIf strVG = "Ltai" Then
						strFileNameUS = "mverusp_jR.dat"
					End If
				End If
				'ロシアの場合
			ElseIf Mid(basGlobal.gstrEdition, 6, 4) = "Wrus" Then
				'訪問着の場合
				If Mid(basGlobal.gstrEdition, 16, 4) = "Upcg" Then
					'版を取得
					strVG = Mid(basGlobal.gstrEdition, 21, 4)
					'中部ヨーロッパならば
					If strVG = "Leur" Then
						strFileNameRUS = "mverrp_me.dat"
					End If
				End If
			End If

		ElseIf strTarget = gcstrMSG Then
			strFileNameJPN = "mmsgjp.dat"
			strFileNameUS = "mmsgus.dat"
			strFileNameRUS = "mmsgrus.dat"

		ElseIf strTarget = gcstrCAP Then
			strFileNameJPN = "mcapjp.dat"
			strFileNameUS = "mcapus.dat"
			strFileNameRUS = "mcaprus.dat"

		ElseIf strTarget = gcstrINS Then
			' No Russian name is set for Ins, so a "Wrus" edition gets an empty name here.
			strFileNameJPN = "mycomwjp.txt"
			strFileNameUS = "mycomwus.txt"

		ElseIf strTarget = gcstrHIS Then
			strFileNameJPN = "mhistjp.txt"
			strFileNameUS = "mhistus.txt"
			strFileNameRUS = "mhistrus.txt"

		End If

		'対象国の特定
		Select Case Mid(basGlobal.gstrEdition, 6, 4)
			' Characters 6–9 of gstrEdition pick which country's name is returned; any other value
			' returns the empty string.
			Case "Wjpn"
				strFullFileName = strFileNameJPN
			Case "Wusa"
				strFullFileName = strFileNameUS
			Case "Wrus"
				strFullFileName = strFileNameRUS
		End Select

		GetWordFileName = strFullFileName

	End Function

	'************************************************************
	'名称: テキストファイルオープン処理
	'機能: 引数に該当するデータファイルをオープンする
	'戻値: なし
	'引数: 指定の文字列 - (I) キャプション
	'                   メッセージ
	'作成: 2007/07/27
	'備考: なし
	'************************************************************
	Sub OpenTextFile(ByRef astrObject As String)

		' Any failure in resolving, launching or activating Notepad shows message 6, and Resume
		' Next continues with the statement after the failing one.
		On Error GoTo OPEN_ERR

		Dim strReturn As String

		Dim pid As Integer

		'該当ファイル名の取得
		strReturn = GetWordFileName(astrObject)

		'ファイルパスの取得
		basCommon.GetAppPath()

		'INSTの場合のファイル
		pid = Shell("notepad.exe " & strReturn, AppWinStyle.NormalFocus, False)
		'オープンしたアプリケーションのIDを代入
		glngMyAppID = pid

		' Sends Alt+O then W to Notepad once it is ready for input and in front, which toggles
		' Word Wrap from the Format menu.
		If pid <> 0 Then
			System.Diagnostics.Process.GetProcessById(pid).WaitForInputIdle()
			AppActivate(pid)
			SendKeys.SendWait("%OW")
		End If
		Exit Sub
OPEN_ERR:
		Call MsgDRAVIDOR(CShort(6))
		Resume Next

	End Sub

	'************************************************************
	'名称: メッセージ文字列取得処理
	'機能: 指定番号の文字列を返す
	'戻値: なし
	'引数: aintNum - (I) メッセージ番号
	'作成: 2017/06/28
	'備考: なし
	'************************************************************
	Sub MsgDRAVIDOR(ByRef aintMsgNum As Short)

		Dim datNo As Short
		Dim strData As String
		Dim strMsgNum As String
		Dim strFileName As String
		Dim strWkAllMsg As String
		Dim chkFlg As Boolean
		Dim lineCnt As Short
		Dim msgTitle As String = String.Empty
		Dim msgStyle As Short
		Dim strWkAllMsgNum As String
		Dim crd As System.Windows.Forms.Cursor

		strWkAllMsg = String.Empty
		' Saves the current cursor and shows the default one while the message box is up; the
		' saved cursor is put back after the box on both the normal path and the error path.
		crd = System.Windows.Forms.Cursor.Current
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		Beep()
		'******************************************************
		'データファイルからメッセージ文字列を読み込む
		'******************************************************
		strMsgNum = ProcessNumber(aintMsgNum)
		' The key of the next number marks the end of this message; for example 6 searches from
		' "006:" and stops at the first "007:" line, or reads to the end of the file if there is
		' none.
		strWkAllMsgNum = ProcessNumber(CShort(aintMsgNum + 1))

		'ファイル名の取得
		strFileName = GetWordFileName(gcstrMSG)

		On Error GoTo ERR_JUMP

		chkFlg = False
		lineCnt = 0

		basCommon.GetAppPath()

		'データファイルオープン
		datNo = CShort(FreeFile())

		FileOpen(datNo, strFileName, OpenMode.Input)

		Do Until EOF(datNo)
			'１行読み込み
			strData = LineInput(datNo)

			' Lines after the start key are counted. The first is the title and the second the
			' MsgBox style number; CShort fails on non-numeric text, which takes the error path.
			' The remaining lines are joined with CRLF as the body.
			If chkFlg Then
				lineCnt = CShort(lineCnt + 1)

				If Left(strData, 4) = Left(strWkAllMsgNum, 4) Then
					Exit Do
				End If

				If lineCnt = 1 Then
					msgTitle = strData
				End If
				If lineCnt = 2 Then
					msgStyle = CShort(strData)
				End If
				If lineCnt >= 3 Then
					strWkAllMsg = strWkAllMsg & strData & vbCrLf
				End If
			End If
			'メッセージ番号をチェック
			If Left(strData, 4) = Left(strMsgNum, 4) Then
				chkFlg = True
			End If
		Loop

		'データファイルクローズ
		FileClose(datNo)

		If chkFlg = False Then
			'エラー処理へジャンプ
			Error Err.Number
		End If

SHOW_MSG:
		' The box is shown only while gblnFlgRetrieve is True; otherwise the text is read but
		' nothing is displayed.
		If gblnFlgRetrieve = True Then
			MsgBox(strWkAllMsg, CType(msgStyle, MsgBoxStyle), msgTitle)
		End If

		System.Windows.Forms.Cursor.Current = crd

		Exit Sub

ERR_JUMP:

		msgTitle = "..."
		msgStyle = CShort(vbOKOnly + vbCritical)
		strWkAllMsg = "......"
		' The fallback shows a critical OK-only box with placeholder text. The file is closed here
		' because the error may occur while it is still open.
		If datNo <> 0 Then FileClose(datNo)
		Resume SHOW_MSG

	End Sub

	'************************************************************
	'機能: 番号をデータファイルに検索しやすい様、整形する
	'戻値: 整形後の番号
	'引数: aintNum - (I) 番号
	'作成: 2016/04/11
	'備考: なし
	'************************************************************
	Public Function ProcessNumber(ByRef aintNum As Short) As String
		' Pads 0–999 to three digits and appends a colon, so 7 gives "007:" and 42 gives "042:".
		' 1234 gives "1234:", and a negative number is left unpadded, so -5 gives "-5:".
		If aintNum >= 0 And aintNum < 10 Then
			ProcessNumber = "00" & CStr(aintNum)
		ElseIf aintNum >= 10 And aintNum < 100 Then
			ProcessNumber = "0" & CStr(aintNum)
		ElseIf aintNum >= 100 And aintNum < 1000 Then
			ProcessNumber = CStr(aintNum)
		Else
			ProcessNumber = CStr(aintNum)
		End If

		ProcessNumber = ProcessNumber & ":"
	End Function

End Module
End Namespace
