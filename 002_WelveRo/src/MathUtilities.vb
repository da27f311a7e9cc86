Public Module MathUtilities
	''' <summary>
	''' gets a percentage of an entry in a set
	''' </summary>
	''' <param name="total">total number to check against</param>
	''' <param name="count">the number to get the percentage of</param>
	''' <param name="average">average of things eg: 20 out of 100 percent</param>
	''' <returns>the new percentage average</returns>
	Public Function getPerc(ByVal total As Integer, ByVal count As Integer, _
					 Optional ByVal average As Integer = 100) As Integer

		' Example: total 8, count 3 gives 300 / 8 = 37.5, rounded to 38. A total of zero, such as a
		' list of empty files, gives 0.
		If total = 0 Then Return 0
		Return Math.Round(Math.Floor(count * average) / total)
	End Function
End Module
