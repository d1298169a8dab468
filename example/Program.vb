''' <summary>
''' Registers a stub sheet in the global XL, then prints its one cell both through a zero-based
''' ExcelReference and through a Range.
''' </summary>
Module Program
	Sub Main()
		Dim app As New Excel.Application
		Dim sheet As New Excel.Worksheet
		sheet.Values((1, 2)) = 0.375
		app.Sheets("Data") = sheet
		XL = app

		Console.WriteLine(GetValue2FromCell(New ExcelDna.Integration.ExcelReference(0, 0, 1, 1, "Data")))
		Console.WriteLine(GetValue2FromCell(sheet.Cells(1, 2)))
	End Sub
End Module
