' Stand-in for Excel, a host program that can't be had here.
Namespace Global.Excel
	Public Class Application
		Inherits Workbook
		Public ReadOnly Workbooks As New Dictionary(Of String, Workbook)

		Public Function Range(first As Range, last As Range) As Range
			Return New Range With {.Sheet = first.Sheet, .First = first.First, .Last = last.Last}
		End Function
	End Class

	Public Class Workbook
		Public ReadOnly Sheets As New Dictionary(Of String, Worksheet)
	End Class

	Public Class Worksheet
		Public ReadOnly Values As New Dictionary(Of (Integer, Integer), Object)

		Public Function Cells(row As Integer, column As Integer) As Range
			Return New Range With {.Sheet = Me, .First = (row, column), .Last = (row, column)}
		End Function
	End Class

	Public Class Range
		Public Sheet As Worksheet
		Public First, Last As (Row As Integer, Column As Integer)

		Public ReadOnly Property Value2 As Object
			Get
				' Unlike Excel, which gives a 1-based array for several cells, this stub builds a
				' 0-based one.
				Dim values(Last.Row - First.Row, Last.Column - First.Column) As Object
				For r As Integer = 0 To UBound(values)
					For c As Integer = 0 To UBound(values, 2)
						values(r, c) = Sheet.Values.GetValueOrDefault((First.Row + r, First.Column + c))
					Next
				Next
				If values.Length = 1 Then Return values(0, 0)
				Return values
			End Get
		End Property
	End Class
End Namespace
