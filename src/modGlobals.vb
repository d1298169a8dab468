' Holds app-wide constants and a shared late-bound Excel application object, and reads cell values
' by turning an Excel-DNA reference into a range on that object. XL must be assigned before a
' reference is passed in.
Option Explicit On
Option Infer Off

Public Module modGlobals
	Public Const TW_COMPANY As String = "Contoso Labs"
	Public Const TW_VERSION_NUMBER As String = "1.0"
	Public Const TW_APP_NAME As String = "DATETIMEDURATION"
	Public Const TW_FORMULA_NAME As String = "DATETIMEDURATION"
	Public Const TW_WEBSITE As String = "http://contoso.example"
	Public Const TW_APP_INSTRUCTIONS As String = "http://contoso.example/instructions-DATETIMEDURATION"
	Public Const TW_EMAIL As String = "support@contoso.example"
	Public Const TW_SUPPORT_CONTACT As String = "http://contoso.example/contact" & vbCrLf & "  or e-mail: support@contoso.example"
	Public Const TW_CONTACT_PURCHASE As String = "http://contoso.example"

	Public Const TOOLBAR_NAME As String = "Date Time Duration"

	'License related
	Public Const ERR_NUMBER_LICENSE As Integer = 60000

	Public XL As Object 'Global Object used as Application

	Public RandRemind As New Random
	Public RandRemindValue As Integer

	''' <summary>
	''' Reads Value2 late-bound from whatever GetRangeFromDNA returns.
	''' </summary>
	Public Function GetValue2FromCell(ByRef dnaRng As Object) As Object
		Dim rng As Object
		rng = GetRangeFromDNA(dnaRng)

		GetValue2FromCell = rng.Value2
	End Function

	Private Function GetRangeFromDNA(ByRef dnaRng As Object) As Object
		Dim sheetName As String

		' Only an ExcelReference is converted; any other object passes through unchanged.
		If dnaRng.GetType.Name = "ExcelReference" Then
			sheetName = CType(ExcelDna.Integration.XlCall.Excel(ExcelDna.Integration.XlCall.xlSheetNm, dnaRng), String)
			Dim lngPos As Long
			' For "[Book1.xlsx]Sheet1", the bracket sits at index 11, giving workbook "Book1.xlsx"
			' and sheet "Sheet1". With no bracket, the whole name is the sheet on XL.
			lngPos = sheetName.LastIndexOf("]")
			Dim book As Object = XL
			If lngPos > 0 Then book = XL.Workbooks(sheetName.Substring(1, lngPos - 1))
			sheetName = sheetName.Substring(lngPos + 1)
			With book.Sheets(sheetName)
				' Excel-DNA indexes are zero-based while Cells is one-based, hence each +1.
				GetRangeFromDNA = XL.Range(.Cells(dnaRng.RowFirst + 1, dnaRng.ColumnFirst + 1), .Cells(dnaRng.RowLast + 1, dnaRng.ColumnLast + 1))
			End With
		Else
			GetRangeFromDNA = dnaRng
		End If

	End Function

End Module
