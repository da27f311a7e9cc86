Public Module NetworkUtilities
	''' <summary>
	''' Returns False if the listener cannot start on the port. The listener is always stopped
	''' before returning.
	''' </summary>
	Private Function tcpBind(ByVal port As Integer) As Boolean
		Dim listener As System.Net.Sockets.TcpListener
		Dim canBind As Boolean = True
		' Initializes the Listener 
		listener = New System.Net.Sockets.TcpListener(port)
		' Start Listeneting at the specified port 
		Try
			listener.Start()
		Catch ex As Exception
			canBind = False
			Exit Try

		End Try

		listener.Stop()
		listener = Nothing
		Return canBind
	End Function
End Module
