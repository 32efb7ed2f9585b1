''' <summary>
''' The accepted card list as LoadGeneralSettings reads it from qCheck.ini.
''' </summary>
Public Class cGeneralSettings
    Public sCreditCards() As String = {}
End Class
