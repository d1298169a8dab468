' Stand-in for ExcelDna.Integration, which NuGet does not serve here.
Namespace Global.ExcelDna.Integration
	Public Class ExcelReference
		Public ReadOnly RowFirst, RowLast, ColumnFirst, ColumnLast As Integer
		Public ReadOnly Sheet As String

		Public Sub New(rowFirst As Integer, rowLast As Integer, columnFirst As Integer, columnLast As Integer, sheet As String)
			Me.RowFirst = rowFirst
			Me.RowLast = rowLast
			Me.ColumnFirst = columnFirst
			Me.ColumnLast = columnLast
			Me.Sheet = sheet
		End Sub
	End Class

	Public Class XlCall
		Public Const xlSheetNm As Integer = &H4005

		Public Shared Function Excel(xlFunction As Integer, reference As ExcelReference) As Object
			' Ignores xlFunction and echoes the stored sheet string instead of asking Excel.
			Return reference.Sheet
		End Function
	End Class
End Namespace
