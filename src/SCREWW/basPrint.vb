Option Strict Off
Option Explicit On
Imports CalroLio.Common
Namespace SCREWW
''' <summary>
''' PrintOut writes a header line, a blank line and the detail text to the print file, closes it,
''' then hands the file to the spreadsheet macro.
''' </summary>
Module basPrint
	
	'+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*
	'   モジュール名　: basPrint
	'   処理概要　    : 印刷処理
	'+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*
	
	'+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*
	'   モジュール名　: basPrint
	'   関数名　      : PrintOut
	'   処理概要　    : データを印刷する
	'   返り値        : 無し
	'   備考          :
	'       引数      : argFlg   -  （I/ )印刷物の種類
	'                 :            = 1 印刷メニュー
	'                 :            = 2 仕様条件比較結果
	'                 :            = 3 ねじ条件比較結果
	'                 :            = 4 強度計算結果
	'                 : argForm   -  （I/ )呼び出し元のフォーム
	'+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*
	Public Sub PrintOut(ByRef argFlg As Short, ByRef argForm As Form)
		
		Dim fileName As String
		Dim strWork As String
		Dim intFileNumber As Short
		
		' Get an unused filenumber
		intFileNumber = FreeFile
		
		' Get the file name
		fileName = basCommon.GetAppPath & basFileName.FILE_PrintName
		
		' Open the file for write
		FileOpen(intFileNumber, fileName, OpenMode.Output)
		
		' Write to the file.
		strWork = CreateHeader(argFlg, argForm)
		' An empty header or detail stops the run before the macro is invoked.
		If strWork = "" Then
			FileClose(intFileNumber)
			Exit Sub
		End If
		PrintLine(intFileNumber, strWork)
		PrintLine(intFileNumber, " ")
		
        strWork = basPrintForm.CreateBaseForm()
		strWork = CreateDetail(argFlg, argForm)
		If strWork = "" Then
			FileClose(intFileNumber)
			Exit Sub
		End If
		PrintLine(intFileNumber, strWork)
		
		' The file is closed before the macro is invoked so the macro sees every line written.
		FileClose(intFileNumber)
		
		' Invoke Excel Macro
		InvokeMacro(basCommon.GetAppPath & basFileName.FILE_PrintName, basFileName.FILEPARAM_PrintName_SUB, basFileName.FILEPARAM_PrintName_XLS)

		
		Exit Sub
	End Sub
End Module
End Namespace
