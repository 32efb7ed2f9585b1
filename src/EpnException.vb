''' <summary>
''' Raised when writing a POST body fails; only the message is kept.
''' </summary>
Public Class EpnException : Inherits ApplicationException

	Public Sub New(ByVal message As String)
		MyBase.New(message)
	End Sub

End Class
