Public Module StringUtilities
	''' <summary>
	''' Create Random String
	''' </summary>
	''' <param name="length">What length you want for this string</param>
	''' <param name="pattern">Pattern to use</param>
	Public Function RandomString(Optional ByVal length As Integer = 10, _
					Optional ByVal pattern As String = "ABCDEFGHIJKLMONPRSTUVWYZX") As String
		'ASCII characters range
		'Any alphabetic character           A to Z
		'Any numeric character              0 to 9
		'Any alphanumeric character         A - Z and 0 to 9
		'Any punctuation mark               ! " ? $ % ^ & * () ,
		'Any character                      Any ASCII character listed above
		' lets conver the pattern into an array
		Dim patternArray() As Char = pattern.ToCharArray, i As Integer
		' This is the highest index into the pattern. The Single from Rnd() * lastIndex is rounded
		' to an Integer index, e.g. with 25 characters 0.99 * 24 = 23.76 picks index 24.
		Dim lastIndex As Integer = patternArray.Length - 1

		Dim sb As New System.Text.StringBuilder(length)
		' A blank or whitespace-only pattern switches to raw character codes 0 to 255.
		If pattern.Trim = String.Empty Then
			For i = 0 To length - 1
				Randomize()
				' no pattern is given so everything ascii is good
				sb.Append(Chr(Rnd() * 255))
			Next
		Else
			For i = 0 To length - 1
				Randomize()
				' a pattern is there so randomly select one
				sb.Append(patternArray(Rnd() * lastIndex))
			Next
		End If

		Return sb.ToString
	End Function
	' use this sub to fix extensions
	Public Sub FixExtension(ByRef extension As String)
		' lets encure extension is good
		If extension.Length < 2 Then
			Exit Sub
		Else
			' Drops the leading dot, so ".TXT" becomes "txt". Values shorter than two characters,
			' such as "" or ".", are left as they are.
			extension = extension.Trim.Remove(0, 1).ToLower
		End If
	End Sub
	' use this sub to fix extensions
	Public Sub FixExtension(ByRef extensions As String())
		' lets encure extension is good
		For i As Integer = 0 To extensions.Length - 1
			' Each entry must be non-null, e.g. ".vb" becomes "vb". An entry shorter than two
			' characters, such as the empty one after a trailing comma, is left as it is.
			FixExtension(extensions(i))
		Next
	End Sub
End Module
