''' <summary>
''' Reads the accepted card names from the shared general settings as one slash-separated string. It
''' either returns that string split into names or checks a single card name against those names.
''' </summary>
Public Class CardOperations
    Function GetCards() As String()
        Dim cardlist As String = DAL.SettingOperations.Settings.ACCEPTED
        Return cardlist.Split("/"c)
    End Function
    Function SaveCreditCardMaster(ByRef card As String()) As Object
        DAL.SettingOperations.SaveGeneralSettings()
        Return True
    End Function
    Public Function CreditCardAccepted(ByVal CardType As String) As Boolean
        '* Verifies that a cardtype is accepted on an eCheck 
        '* @param string CardType
        '* @return bool
        Dim cardlist As String = DAL.SettingOperations.Settings.ACCEPTED
        Dim listarr As String() = cardlist.Split("/"c)

        For x As Integer = 0 To listarr.Length - 1
            ' Each entry is compared whole, so "Vis" does not match "Visa".
            If CardType = listarr(x) Then
                Return True
            End If
        Next
        Return False
    End Function
End Class
