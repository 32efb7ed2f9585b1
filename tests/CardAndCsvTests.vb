Imports qCheck

''' <summary>The card and CSV rules the registration jobs rest on.</summary>
Public Class CardAndCsvTests

    <Fact>
    Public Sub CardTypesAndTheLuhnCheck()
        Assert.Equal({"VISA", "MC", "AMEX", "DSC", "DINERS", "INVALID", "INVALID"},
                     {"4111 1111 1111 1111", "5555-5555-5555-4444", "378282246310005", "6011111111111117", "30569309025904", "411111111111", "abcdabcdabcdabcd"}.Select(Function(n) CreditCard.DetermineCreditCardType(n)))
        Assert.True(CreditCard.validateCCNumber("4111111111111111"))
        Assert.False(CreditCard.validateCCNumber("4111111111111112"))
        Assert.Equal("3782-8224-6310-005", CreditCard.FormatCreditCard("378282246310005"))
    End Sub

    <Fact>
    Public Sub SwipeParsingAndBadSwipes()
        Dim card As New CreditCard("%B5555555555554444^ROE/JANE^2711101?;5555555555554444=2711101?")
        Assert.Equal({"5555555555554444", "11", "27", "JANE", "ROE", "MC"}, {card.CardNumber, card.CardExpirationMonth, card.CardExpirationYear, card.CardFirstName, card.CardLastName, card.CardType})
        Assert.Throws(Of cEpn.EpnException)(Function() New CreditCard("%E?;E?"))
        Assert.Throws(Of cEpn.EpnException)(Function() New CreditCard("%B4111111111111111^DOE/JOHN^3013101?"))
    End Sub

    <Fact>
    Public Sub CsvKeepsQuotedFieldsWhole()
        TestProgram.Fresh(1)
        Dim file As String = Path.Combine(TestProgram.InstallPath, "quoted.csv")
        IO.File.WriteAllText(file, "A,B,C" & vbCrLf & """x, y"",2,""z""" & vbCrLf)
        Dim csv As New CSVData
        csv.LoadCSV(file, True)
        Assert.Equal({"x, y", "2", "z"}, csv.CSVDataSet.Tables(0).Rows(0).ItemArray)
        csv.SaveAsCSV(file)
        csv.LoadCSV(file, True)
        Assert.Equal({"x, y", "2", "z"}, csv.CSVDataSet.Tables(0).Rows(0).ItemArray)
        Assert.Equal({"a,b", "c", "d""e"}, BidderOperations.DecodeCSV("""a,b"",c,""d""""e"""))
    End Sub

End Class
