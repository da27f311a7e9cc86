Imports System.Security.Cryptography

Public Module CryptoUtilities
	''' <summary>
	''' make md5 hash of a text
	''' </summary>
	''' <param name="str">text to convert</param>
	''' <returns>md5 hash string</returns>
	''' <remarks>can be useful for validating usernames and passwords in userscripting</remarks>
	Public Function MD5(ByVal str As String) As String
		Dim strRet As String
		Dim f As New MD5CryptoServiceProvider
		' The 16 hash bytes are read back as Latin-1 text, so the result has one character per byte
		' rather than 32 hex digits, and no byte is lost.
		strRet = Bytes2Str(f.ComputeHash(Str2Bytes(str)))
		Return strRet

	End Function
	''' <summary>
	''' change bytes array to text, one character per byte
	''' </summary>
	''' <remarks>
	''' this is a helper MD5 function, you won't need it much for your login system.
	''' </remarks>
	Private Function Bytes2Str(ByVal arrInput() As Byte) As String
		Return System.Text.Encoding.GetEncoding("iso-8859-1").GetString(arrInput)

	End Function
	''' <summary>
	''' change text to UTF-8 bytes
	''' </summary>
	''' <remarks>
	''' this is a helper MD5 function, you won't need it much for your login system.
	''' </remarks>
	Private Function Str2Bytes(ByVal str As String) As Byte()
		Return System.Text.Encoding.UTF8.GetBytes(str)

	End Function
End Module
