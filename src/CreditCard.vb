''' <summary>
''' Holds one card's number, holder name and two-digit expiry month and year, filled either from
''' separate values or by parsing a single scan string. Each write to the number is run through the
''' Luhn check in validateCCNumber after spaces and dashes are stripped. Month and year writes go
''' through range checks that throw cEpn.EpnException. The brand is not stored: CardType works it
''' out from the current number on every read. The shared strip, format, type and validation helpers
''' can also be called without an instance.
''' </summary>
Public Class CreditCard

    Private _cardNumber As String
    Private _cardExpirationMonth As String
    Private _cardExpirationYear As String
    Private _cardLastName As String
    Private _cardExpired As Boolean

    Public CardFirstName As String
    Public ReadOnly Property CardType As String
        Get
            ' Recomputed on every read, so it follows any later accepted change to CardNumber.
            Return DetermineCreditCardType(CardNumber)
        End Get
    End Property
    Public Property CardLastName As String
        Get
            Return Me._cardLastName
        End Get
        Set(value As String)
            _cardLastName = value
        End Set
    End Property

    Public Property CardNumber As String
        Get
            Return Me._cardNumber
        End Get
        Set(value As String)
            ' A number that fails the check digit test is dropped without an error, and the
            ' previous value stays. Spaces and dashes are left out of the test, so
            ' "4111-1111-1111-1111" passes as the number it shows.
            If validateCCNumber(StripInvalidCharsFromCreditCardNumber(value)) Then
                Me._cardNumber = value
            End If
        End Set
    End Property

    Public Property CardExpirationMonth As String
        Get
            Return Me._cardExpirationMonth
        End Get
        Set(value As String)
            ' Validation runs before the store, so a month outside 1 to 12 throws and leaves the
            ' old value in place; non-numeric text throws a FormatException from Integer.Parse
            ' instead.
            ValidateCCMonth(value)
            Me._cardExpirationMonth = value
        End Set
    End Property

    Public Property CardExpirationYear As String
        Get
            Return Me._cardExpirationYear
        End Get
        Set(value As String)
            ' Same order as the month setter: a failing year throws before _cardExpirationYear
            ' changes.
            ValidateCCYear(value)
            Me._cardExpirationYear = value
        End Set
    End Property

    Sub New(ByVal sCardNumber As String, ByVal sCardExpirationMonth As Integer, ByVal sCardExpirationYear As Integer, ByVal sFirstName As String, ByVal sLastName As String)

        ' The Integer month and year are turned into strings on assignment, so month 3 is stored
        ' as "3", not "03".
        CardNumber = sCardNumber
        CardExpirationMonth = sCardExpirationMonth
        CardExpirationYear = sCardExpirationYear
        CardFirstName = sFirstName
        CardLastName = sLastName

    End Sub

    Sub New(ByVal sCardScan As String)
        If sCardScan Is Nothing Then
            Throw New cEpn.EpnException("Card Read Error. No data present.")
        End If

        ' A scan containing this marker is rejected before ParseScan touches it.
        If sCardScan.Contains("E?") Then
            Throw New cEpn.EpnException("Card Read Error.")
        End If
        ParseScan(sCardScan)

    End Sub

#Region "Credit Card Validations"

    Public Shared Sub ValidateCCMonth(ByVal ccMonth As String)
        ' An empty month counts as valid and is stored as is.
        If ccMonth = "" Then Exit Sub
        ValidateCCMonth(Integer.Parse(ccMonth))
    End Sub

    Public Shared Sub ValidateCCMonth(ByVal ccMonth As Integer)
        If (ccMonth < 1) Or (ccMonth > 12) Then
            Throw New cEpn.EpnException("Invalid Credit Card Month")
        End If
    End Sub

    Public Shared Sub ValidateCCYear(ByVal ccYear As String)
        If ccYear = "" Then Exit Sub
        ValidateCCYear(Integer.Parse(ccYear))
    End Sub

    Public Shared Sub ValidateCCYear(ByVal ccYear As Integer)
        ' Only two-digit years pass, so 0 and any four-digit year throw.
        If (ccYear < 1) Or (ccYear > 99) Then
            Throw New cEpn.EpnException("Invalid Credit Card Year")
        End If
    End Sub

    Public Shared Function StripInvalidCharsFromCreditCardNumber(cardNumber As String)
        ' Only spaces and dashes are removed; letters and other characters stay, which is why
        ' DetermineCreditCardType also runs IsNumeric.
        Return Replace(Replace(cardNumber, " ", ""), "-", "")
    End Function

    Public Shared Function FormatCreditCard(ByVal text As String) As String

        Dim sVal As String

        text = StripInvalidCharsFromCreditCardNumber(text)
        sVal = ""

        ' Exit Function here returns the String default, Nothing, rather than an empty string.
        If Len(text) = 0 Then Exit Function

        ' A dash goes before the characters at indexes 4, 8 and 12, so "4111111111111111" becomes
        ' "4111-1111-1111-1111"; digits past 16 are appended without further dashes.
        For i = 0 To text.Length - 1
            Select Case i
                Case 4, 8, 12
                    sVal = sVal & "-" & text.Substring(i, 1)
                Case Else
                    sVal = sVal & text.Substring(i, 1)
            End Select
        Next
        Return sVal
    End Function

    Shared Function DetermineCreditCardType(ByVal CardNumber As String) As String
        Dim iTemp As Integer
        Dim szCardType As String

        szCardType = "INVALID" 'unknown card type

        CardNumber = StripInvalidCharsFromCreditCardNumber(CardNumber)

        ' Fewer than 14 characters after stripping, or any non-numeric text, gives "INVALID"
        ' without checking prefixes.
        If Len(CardNumber) < 14 Or Not IsNumeric(CardNumber) Then
            Return szCardType
        End If

        ' Subtracting 34 maps the first two digits onto the cases: 34 and 37 give AMEX, 36 DINERS,
        ' 38 CB, and 51 to 55 MC.
        iTemp = CInt(Left(CardNumber, 2)) - 34    'get the first 2 digits into INTEGER iTemp
        Select Case iTemp                    'Now select the credit card type
            Case 0, 3
                szCardType = "AMEX"

            Case 2
                szCardType = "DINERS"

            Case 4
                szCardType = "CB"

            Case 17, 18, 19, 20, 21
                szCardType = "MC"

            Case Else                        'try the other prefix, first get first 4 digits into INTEGER iTemp
                ' Reached only when no two-digit prefix matched; the four-digit prefix is
                ' converted to Integer on assignment.
                iTemp = Left(CardNumber, 4)
                Select Case iTemp
                    Case 2014, 2149            '//enRoute
                        szCardType = "ER"
                    Case 2131, 1800            '//JCB
                        szCardType = "JCB"
                    Case 6011, 6111, 6559      '//Discover
                        szCardType = "DSC"
                    Case Else                  'This is not a pre-4 digit number so try 3 digits
                        ' Prefixes 300 to 305 give DINERS; any other number starting with 3 falls
                        ' through to the one-digit test and becomes JCB.
                        iTemp = CInt(Left(CardNumber, 3)) - 300
                        Select Case iTemp
                            Case 0, 1, 2, 3, 4, 5  '//Diners International 300-305
                                szCardType = "DINERS"

                            Case Else            'last prefix test, the first digit
                                ' For "4111111111111111": 41-34=7, 4111 and 411-300=111 miss, then
                                ' 4-3=1 gives VISA; a first digit other than 3 or 4 leaves
                                ' "INVALID".
                                iTemp = CInt(Left(CardNumber, 1)) - 3
                                Select Case iTemp
                                    Case 0        '//JCB begin with 3
                                        szCardType = "JCB"
                                    Case 1        '//VISA begin with 4	
                                        szCardType = "VISA"
                                End Select  'select 1 digit
                        End Select      'Select 3 digits
                End Select  'Select 4 digits
        End Select      'select 2 digits
        Return szCardType
    End Function

    Private Sub ParseScan(ByVal sCardScan As String)

        sCardScan = sCardScan.Replace("%B", "")

        Dim delimiters_temp() As String
        ' Expects at least three caret-separated fields: number, holder name, and a field whose
        ' first four characters are a two-digit year followed by a two-digit month.
        Dim parsed_temp() As String = sCardScan.Split("^")

        Me.CardNumber = parsed_temp(0).Trim
        Dim sFullCardHolderName As String = parsed_temp(1)

        ' A slash takes precedence over a space, and the part before the delimiter is always taken
        ' as the last name.
        If sFullCardHolderName.Contains("/") Then
            'Is LN/FN
            delimiters_temp = sFullCardHolderName.Split("/")
        ElseIf sFullCardHolderName.Contains(" ") Then
            'Is LN FN
            delimiters_temp = sFullCardHolderName.Split(" ")
        Else
            'FN and LN appended together with no delimiters
            delimiters_temp = "/".Split("/")
        End If

        Me.CardLastName = delimiters_temp(0)
        Me.CardFirstName = delimiters_temp(1)

        ' For a third field starting "1203", the year is "12" and the month "03"; both go through
        ' the validating setters.
        Me.CardExpirationMonth = parsed_temp(2).Substring(2, 2)
        Me.CardExpirationYear = parsed_temp(2).Substring(0, 2)
       
    End Sub

    ''' <summary>
    ''' Luhn test done on the digits in reverse, so index 0 is the check digit; an empty string
    ''' returns True.
    ''' </summary>
    Public Shared Function validateCCNumber(ByVal creditCardNumber As String) As Boolean
        'CHECK FIELD TO SEE IF IT HAS A VALUE, IF SO, VALIDATE IT
        If creditCardNumber <> "" Then

            ' ******* BEGIN LUHN VERIFICATION *******

            Dim bits, i, counter As Integer
            Dim tempcardnumber, tempreversed As String
            Dim CardNumberstringarray() As String
            Dim CardNumbercurrentstring() As Integer
            Dim counterset, counterdigit As Integer
            Dim tempcounter1 As Char
            Dim checkstring() As Integer
            Dim resultstring() As Integer
            Dim tempresultcount As Integer
            Dim tempstring, tempcalc As String
            Dim tempcardcheckletter As Char
            Dim resultint, cardcheck As Integer

            tempreversed = ""
            For i = 0 To creditCardNumber.Length - 1
                tempreversed = tempreversed & creditCardNumber(creditCardNumber.Length() - 1 - i)
            Next
            tempcardnumber = tempreversed 'number in reverse
            bits = tempcardnumber.Length

            ReDim CardNumberstringarray(bits - 1)
            ReDim CardNumbercurrentstring(bits - 1)
            'put each card number into a string
            counterset = 0
            For Each tempcounter1 In tempcardnumber
                If counterset < CardNumbercurrentstring.Length Or counterset = 0 Then
                    ' Val turns each character into its digit value; a non-digit character becomes
                    ' 0.
                    CardNumbercurrentstring(counterset) = Val(tempcounter1)
                    counterset = counterset + 1
                Else
                    Exit For
                End If
            Next

            ReDim checkstring(bits - 1)
            counter = 0
            For i = 0 To CardNumbercurrentstring.Length - 1
                ' Odd indexes in the reversed number are every second digit left of the check
                ' digit, and these are doubled.
                If counter Mod 2 <> 0 Then
                    checkstring(counter) = CardNumbercurrentstring(counter) * 2
                Else
                    checkstring(counter) = CardNumbercurrentstring(counter)
                End If
                counter = counter + 1
            Next

            ReDim resultstring(bits - 1)
            counterdigit = 0
            For i = 0 To checkstring.Length - 1
                If checkstring(counterdigit) > 9 Then
                    ' Subtracting 9 equals adding the two digits of a doubled value, e.g. 16
                    ' becomes 7.
                    resultstring(counterdigit) = checkstring(counterdigit) - 9
                Else
                    resultstring(counterdigit) = checkstring(counterdigit)
                End If
                counterdigit = counterdigit + 1
            Next

            tempresultcount = 0
            ' Starts at 1 so the check digit itself is left out of the sum.
            For i = 1 To resultstring.Length - 1
                tempresultcount = tempresultcount + resultstring(i)
            Next

            tempcardcheckletter = tempreversed(0)

            resultint = Int(tempcardcheckletter.ToString)

            ' The last digit of sum times 9 is the check digit Luhn requires. For "79927398713"
            ' the sum of indexes 1 to 10 is 67, 67*9=603, and its last digit 3 matches the check
            ' digit 3, so it returns True.
            cardcheck = tempresultcount * 9
            tempcalc = cardcheck.ToString
            tempstring = tempcalc(tempcalc.Length - 1)
            If resultint = tempstring Then
                Return True 'card number validates!
            Else
                Return False ' Invalid card number
            End If

        Else
            Return True 'FIELD VALIDATES SINCE IT IS NOT REQURIED
        End If

        ' ******* END LUHN VERIFICATION *******

    End Function
#End Region
End Class
