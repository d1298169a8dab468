Module Program
	Sub Main()
		Dim app As New Excel.Application
		Dim sheet As New Excel.Worksheet
		sheet.Values((1, 1)) = "Start"
		sheet.Values((1, 2)) = 0.375
		app.Sheets("Data") = sheet
		XL = app

		Console.WriteLine(GetValue2FromCell(New ExcelReference(0, 0, 1, 1, "Data")))
		For Each value As Object In GetValue2FromCell(New ExcelReference(0, 0, 0, 1, "[Book1.xlsx]Data"))
			Console.WriteLine(value)
		Next
		Console.WriteLine(GetValue2FromCell(sheet.Cells(1, 1)))
	End Sub
End Module
