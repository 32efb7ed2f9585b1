Imports qCheck

''' <summary>The card and CSV rules that registration rests on.</summary>
Public Class CardAndCsvTests

    <Fact>
    Public Sub CardTypesAndTheLuhnCheck()
        ' Spaces and hyphens in the first two numbers do not stop them being typed, while the
        ' 12-digit number with a VISA prefix and the all-letter string both come back INVALID.
        Assert.Equal({"VISA", "MC", "AMEX", "DSC", "DINERS", "INVALID", "INVALID"},
                     {"4111 1111 1111 1111", "5555-5555-5555-4444", "378282246310005", "6011111111111117", "30569309025904", "411111111111", "abcdabcdabcdabcd"}.Select(Function(n) CreditCard.DetermineCreditCardType(n)))
        Assert.True(CreditCard.validateCCNumber("4111111111111111"))
        ' Changing only the last digit breaks the Luhn sum, so the same number ending in 2 fails.
        Assert.False(CreditCard.validateCCNumber("4111111111111112"))
        ' The 15 digits are grouped in fours, with the three left over forming the last group.
        Assert.Equal("3782-8224-6310-005", CreditCard.FormatCreditCard("378282246310005"))
        Assert.Equal("4111-1111-1111-1111", New CreditCard("4111-1111-1111-1111", 12, 30, "JOHN", "DOE").CardNumber)
    End Sub

    <Fact>
    Public Sub SwipeParsingAndBadSwipes()
        ' The name field is read as LAST/FIRST and the four digits after the second caret as YYMM,
        ' so 2711 gives year 27 and month 11.
        Dim card As New CreditCard("%B5555555555554444^ROE/JANE^2711101?;5555555555554444=2711101?")
        Assert.Equal({"5555555555554444", "11", "27", "JANE", "ROE", "MC"}, {card.CardNumber, card.CardExpirationMonth, card.CardExpirationYear, card.CardFirstName, card.CardLastName, card.CardType})
        Assert.Throws(Of cEpn.EpnException)(Function() New CreditCard("%E?;E?"))
        ' The expiry 3013 holds month 13, so an otherwise well-formed swipe is still refused with
        ' an EpnException.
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
        ' Reloading the saved file must give the same row, so SaveAsCSV has to write the
        ' comma-holding field back in quotes.
        csv.SaveAsCSV(file)
        csv.LoadCSV(file, True)
        Assert.Equal({"x, y", "2", "z"}, csv.CSVDataSet.Tables(0).Rows(0).ItemArray)
        ' A doubled quote inside a quoted field decodes to a single quote.
        Assert.Equal({"a,b", "c", "d""e"}, BidderOperations.DecodeCSV("""a,b"",c,""d""""e"""))
    End Sub

    <Fact>
    Public Sub CsvReadsTabsBlankLinesAndReportsLongLines()
        TestProgram.Fresh(1)
        Dim file As String = Path.Combine(TestProgram.InstallPath, "tabs.csv")
        IO.File.WriteAllText(file, "A" & vbTab & "B" & vbTab & "C" & vbCrLf & "x" & vbTab & vbTab & "z" & vbCrLf)
        Dim csv As New CSVData
        ' The second pass reads the file the first pass saved, so the saved form must load with
        ' the same columns and with the empty middle field kept as "".
        For Each pass In {1, 2}
            Assert.Empty(Dialogs.Answer(Sub() csv.LoadCSV(file, ControlChars.Tab, True)))
            Assert.Equal({"A", "B", "C"}, csv.CSVDataSet.Tables(0).Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
            Assert.Equal({"x", "", "z"}, csv.CSVDataSet.Tables(0).Rows(0).ItemArray)
            csv.SaveAsCSV(file)
        Next

        ' The leading blank line must not become the header, and the three-field row must be
        ' dropped with a message rather than loaded.
        IO.File.WriteAllText(file, vbCrLf & "A,B" & vbCrLf & "1,2" & vbCrLf & "3,4,5" & vbCrLf)
        csv = New CSVData
        Dim said = Dialogs.Answer(Sub() csv.LoadCSV(file, True))
        Assert.Equal({"1", "2"}, csv.CSVDataSet.Tables(0).Rows.Cast(Of DataRow).Single().ItemArray)
        Assert.EndsWith("has 3 columns when 2 are expected and was skipped: 3", said.Single())
        IO.File.Delete(file)
    End Sub

End Class
