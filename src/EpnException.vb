''' <summary>
''' The older name of cEpn.EpnException, which the card and HTTP code throw; only the message is kept.
''' </summary>
Public Class EpnException : Inherits ApplicationException

	Public Sub New(ByVal message As String)
		MyBase.New(message)
	End Sub

End Class
