''' <summary>
''' Checks GetValue2FromCell against the stub Excel set in the global XL. A zero-based
''' ExcelReference reads the one-based cell one row and one column further on, so (2,2,2,2) gives
''' C3. A "[Book2.xlsx]Other" name finds that workbook's sheet, while a plain name finds the
''' application's own sheets. Any other object yields its Value2.
''' </summary>
Public Class modGlobalsTests
	<Fact>
	Public Sub ReadsTheCellsAnExcelReferenceNames()
		Dim app As New Excel.Application
		Dim book As New Excel.Workbook
		Dim sheet As New Excel.Worksheet
		sheet.Values((2, 2)) = "B2"
		sheet.Values((2, 3)) = "C2"
		sheet.Values((3, 3)) = "C3"
		app.Sheets("Data") = sheet
		book.Sheets("Other") = sheet
		app.Workbooks("Book2.xlsx") = book
		XL = app

		Assert.Equal(Of Object)("C3", GetValue2FromCell(New ExcelReference(2, 2, 2, 2, "Data")))
		Assert.Equal(Of Object)(New Object(,) {{"B2", "C2"}}, GetValue2FromCell(New ExcelReference(1, 1, 1, 2, "[Book2.xlsx]Other")))
	End Sub

	<Fact>
	Public Sub ReadsValue2OfAnyOtherObject()
		Dim sheet As New Excel.Worksheet
		sheet.Values((1, 1)) = 42

		Assert.Equal(Of Object)(42, GetValue2FromCell(sheet.Cells(1, 1)))
	End Sub
End Class
