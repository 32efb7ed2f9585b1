Imports qCheck

''' <summary>Registering attendees and storing payments from the main window.</summary>
Public Class RegistrationTests

    ''' <summary>
    ''' A new bid number shows the new-bidder label. Registering then stores one QC row with the
    ''' card type, last four digits, expiry and encrypted number, and appends a line to the card
    ''' list.
    ''' </summary>
    <Fact>
    Public Sub RegisterABidderWithACard()
        Fresh(1)
        Using main = StartMain()
            ' The card list is deleted first, so the line checked at 374 can only come from this
            ' registration.
            File.Delete(CardList())
            main.txtSmBidNo.Text = "101"
            main.btnSmEnterBid.PerformClick()
            Assert.True(main.lblNewBidder.Visible)
            Register(main, "101", "4111111111111111", "12", "30")
        End Using
        Dim row = Bidders().Single()
        Assert.Equal({"101", "1", "QC", "VISA", "1111", "12/30"}, {row("BidNum"), row("OrderNo"), row("Status"), row("CardType"), row("Last4"), row("ExpDate")})
        Assert.Equal("4111111111111111", New RsaEncryption().Decrypt(row("CCN"), Global.qCheck.My.Settings.PrivateKey))
        ' The card list line is bid, order, first name, last name, an empty field, card type, last
        ' four digits and expiry.
        Assert.Contains("101,1,JOHN,DOE,,VISA,1111,12/30", File.ReadAllText(CardList()))
    End Sub

    <Fact>
    Public Sub RegisterRefusesAMissingCardAndAPastExpiry()
        Fresh(1)
        Using main = StartMain()
            ' A missing card number and a past expiry each show one box and store nothing. The
            ' expiry text begins with a line break.
            Assert.Equal({"You must enter a credit card number."}, Dialogs.Answer(Sub() Register(main, "101", "", "12", "30")))
            Assert.Equal({vbCrLf & "The expiration date cannot be in the past."}, Dialogs.Answer(Sub() Register(main, "101", "4111111111111111", "01", "20")))
            Assert.Empty(Bidders())
            ' A dashed number with expiry 10/10 shows no box and is stored. 395 expects ExpDate
            ' "10/10" and Last4 "0005".
            Assert.Empty(Dialogs.Answer(Sub() Register(main, "101", "3782-8224-6310-005", "10", "10")))

            ' Leaving an expiry box with a value that does not validate shows why in the label.
            Dim leave = GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            ' The year is made valid first so that on the first pass only the month is wrong.
            main.cboSmCcnExpYear.Text = "30"
            ' Each tuple is a box, an invalid value (month 13, or a four-digit year) and the label
            ' text expected after leaving it.
            For Each typed In {(main.cboSmCcnExpMonth, "13", "Invalid Credit Card Month"), (main.cboSmCcnExpYear, "2030", "Invalid Credit Card Year")}
                typed.Item1.Text = typed.Item2
                leave.Invoke(typed.Item1, {EventArgs.Empty})
                Assert.Equal(typed.Item3, main.lblSmError.Text)
            Next
        End Using
        Assert.Equal({"10/10", "0005"}, {Bidders().Single()("ExpDate"), Bidders().Single()("Last4")})
    End Sub

    <Fact>
    Public Sub RegisterWithNoPaymentInfo()
        Fresh(1)
        Using main = StartMain()
            main.txtSmBidNo.Text = "102"
            main.btnSmEnterBid.PerformClick()
            main.txtSmLastName.Text = "ROE"
            ' With no payment information the row is stored as NOQC with an empty CCN and
            ' CardType.
            main.btnSmNoPaymentInformation.PerformClick()
        End Using
        Dim row = Bidders().Single()
        Assert.Equal({"102", "ROE", "NOQC", "", ""}, {row("BidNum"), row("LastName"), row("Status"), row("CCN"), row("CardType")})

        ' A stored second payment source saved again replaces its own row.
        AddBidder("105", "2", "LEE", cardType:="")
        Using main = StartMain()
            Register(main, "105", "4111111111111111", "12", "30")
        End Using
        Assert.Equal("VISA", Bidders().Single(Function(b) b("BidNum").ToString() = "105")("CardType"))
    End Sub

    ''' <summary>Opens the existing bidder's window by its bid number and presses a button there.</summary>
    Private Function OnExistingBidder(ByVal main As frmMain, ByVal bidNo As String, ByVal press As Action(Of frmExistingBidder), ByVal typed As String, ParamArray answers() As DialogResult) As List(Of String)
        ' Opens bidder bidNo through Enter Bid. The existing-bidder window gets press through
        ' BeginInvoke and is left open. Any other modal form must hold exactly one TextBox; it
        ' gets typed and is then answered with the next of answers. Message boxes take answers
        ' from the same sequence.
        main.txtSmBidNo.Text = bidNo
        Return Dialogs.Answer(Sub() main.btnSmEnterBid.PerformClick(),
            Function(f)
                If TypeOf f Is frmExistingBidder Then
                    ' BeginInvoke makes press run after the callback returns, inside the window's
                    ' modal loop, so the buttons act on a shown window.
                    f.BeginInvoke(Sub() press(CType(f, frmExistingBidder)))
                    Return True
                End If
                f.Controls.OfType(Of TextBox)().Single().Text = typed
                Return False
            End Function, answers)
    End Function

    <Fact>
    Public Sub ExistingBidderGetsAnAmount()
        Fresh(1)
        Using main = StartMain()
            Register(main, "101", "4111111111111111", "12", "30")
            ' The 25 goes into the prompt's text box. The expected confirmation is the only box
            ' shown.
            Dim said = OnExistingBidder(main, "101", Sub(f) f.btnAddAmount.PerformClick(), "25")
            Assert.Equal({"Amount Added To Selected Bidder"}, said)
        End Using
        Assert.Equal(25D, CDec(Bidders().Single()("Amount")))
    End Sub

    <Fact>
    Public Sub ExistingBidderLimitSecondSourceAndDeletes()
        Fresh(1)
        Using main = StartMain()
            Register(main, "101", "4111111111111111", "12", "30")
            Dim row = Bidders().Single()
            ' A limit of 20 is written straight to the stored row before the amount of 25 is
            ' tried.
            row("Limit") = "20"
            Dim csv As New CSVData
            csv.UpdateCSV(row)
            ' The over-limit amount is refused with one box. The window is closed afterwards
            ' because nothing else closes it here.
            Assert.Equal({"Amount is greater than the Limit!"}, OnExistingBidder(main, "101", Sub(f)
                                                                                                 f.btnAddAmount.PerformClick()
                                                                                                 f.Close()
                                                                                             End Sub, "25"))
            ' Adding another payment source makes the main window's order number 2. The Register
            ' call that follows gives no bid number and stores a second row, 101/2.
            OnExistingBidder(main, "101", Sub(f) f.btnAddAnotherPaymentSource.PerformClick(), "")
            Assert.Equal("2", main.txtSmOrderNumber.Text)
            Register(main, "", "5555555555554444", "11", "29")
            Assert.Equal({"1", "2"}, Bidders().Select(Function(b) CStr(b("OrderNo"))).OrderBy(Function(o) o))

            ' Each delete is confirmed with Yes. The first leaves one row. Deleting the last
            ' source keeps the bidder as a NOQC row with no card, as 466 checks.
            OnExistingBidder(main, "101", Sub(f) f.btnDeletePaymentSource.PerformClick(), "", DialogResult.Yes)
            Assert.Equal(1, Bidders().Count)
            OnExistingBidder(main, "101", Sub(f) f.btnDeletePaymentSource.PerformClick(), "", DialogResult.Yes)
        End Using
        Dim only = Bidders().Single()
        Assert.Equal({"NOQC", "", ""}, {only("Status"), only("CCN"), only("Last4")})
    End Sub

    <Fact>
    Public Sub SearchByLastName()
        Fresh(1)
        Using main = StartMain()
            main.txtSmBidNo.Text = "103"
            main.btnSmEnterBid.PerformClick()
            main.txtSmFirstName.Text = "ANN"
            main.txtSmLastName.Text = "SMITH"
            main.btnSmNoPaymentInformation.PerformClick()

            ' Searching by the partial name "SMI" opens the selection list. Clicking the cell
            ' content of its first row fills the main window with bidder 103.
            main.txtSmSearchLastName.Text = "SMI"
            Dialogs.Answer(Sub() main.btnSmEnterBid.PerformClick(),
                Function(f)
                    Dim grid = CType(f, frmBidderSelect).grd
                    Assert.Equal("103", grid(1, 0).Value.ToString())
                    ' OnCellContentClick is protected, so it is invoked through reflection on cell
                    ' (1, 0). BeginInvoke delays it until the list's modal loop runs.
                    f.BeginInvoke(Sub() GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(1, 0)}))
                    Return True
                End Function)
            Assert.Equal({"103", "ANN"}, {main.txtSmBidNo.Text, main.txtSmFirstName.Text})

            ' Start Over is confirmed with Yes so the fields are empty before the search that
            ' finds nothing.
            Dialogs.Answer(Sub() main.btnSmStartOver.PerformClick(), DialogResult.Yes)
            main.txtSmSearchLastName.Text = "JONES"
            Assert.Equal({"No bidders found with Last Name: JONES"}, Dialogs.Answer(Sub() main.btnSmEnterBid.PerformClick()))
        End Using
    End Sub

    <Fact>
    Public Sub CardSwipeFillsTheCardFields()
        ' The same swipe is typed in two modes. The assertions fix which fields it fills, with the
        ' number grouped in fours.
        Const swipe As String = "%B4111111111111111^DOE/JOHN^3012101?;4111111111111111=3012101?"
        Fresh(1)
        Using main = StartMain()
            main.txtSmBidNo.Text = "101"
            main.btnSmEnterBid.PerformClick()
            TypeInto(main, swipe)
            Assert.Equal({"4111-1111-1111-1111", "12", "30", "JOHN", "DOE"}, {main.txtSmCCN.Text, main.cboSmCcnExpMonth.Text, main.cboSmCcnExpYear.Text, main.txtSmCcnFirstName.Text, main.txtSmCcnLastName.Text})
        End Using
        ' After Fresh(2) the main window uses the Am fields, so the same swipe must land there
        ' instead.
        Fresh(2)
        Using main = StartMain()
            TypeInto(main, swipe)
            Assert.Equal({"4111-1111-1111-1111", "12", "30", "JOHN", "DOE"}, {main.txtAmCCN.Text, main.cboAmCcnExpMonth.Text, main.cboAmCcnExpYear.Text, main.txtAmCardFirstName.Text, main.txtAmCardLastName.Text})
        End Using
    End Sub

    ''' <summary>
    ''' Fills the cash register fields with one fixed card and the given amount.
    ''' </summary>
    Private Sub EnterPayment(ByVal main As frmMain, ByVal amount As Decimal)
        main.txtAmCCN.Text = "4111111111111111"
        main.cboAmCcnExpMonth.Text = "12"
        main.cboAmCcnExpYear.Text = "30"
        main.txtAmCardFirstName.Text = "JOHN"
        main.txtAmCardLastName.Text = "DOE"
        main.numAmAmount.Value = amount
    End Sub

    <Fact>
    Public Sub StorePaymentInCashRegisterMode()
        Fresh(2)
        Using main = StartMain()
            EnterPayment(main, 12.5D)
            ' A caret placed in a number already grouped stays there on the formatting tick.
            main.txtAmCCN.Text = "4111-1111-1111-1111"
            main.txtAmCCN.SelectionStart = 3
            GetType(frmMain).GetMethod("RespondToFormatTick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, Nothing)
            Assert.Equal(3, main.txtAmCCN.SelectionStart)
            main.btnAmStorePaymentInfo.PerformClick()
            ' A successful store clears the card number field.
            Assert.Equal("", main.txtAmCCN.Text)

            EnterPayment(main, 0)
            ' Amount 0 is refused with a box whose text begins with a line break. Start Over,
            ' confirmed with Yes, then clears the card fields and the amount.
            Assert.Equal({vbCrLf & "Charge Amount Required"}, Dialogs.Answer(Sub() main.btnAmStorePaymentInfo.PerformClick()))
            Dialogs.Answer(Sub() main.btnAmStartOver.PerformClick(), DialogResult.Yes)
            Assert.Equal({"", "", 0D}, {main.txtAmCCN.Text, main.txtAmCardLastName.Text, main.numAmAmount.Value})
        End Using
        Dim row = Bidders().Single()
        ' The stored row gets bid number 1 automatically and an empty qCheckID.
        Assert.Equal({"1", "12.5", "QC", "VISA", ""}, {row("BidNum"), row("Amount"), row("Status"), row("CardType"), row("qCheckID")})
    End Sub

    ''' <summary>
    ''' Eleven stores must give bid numbers 1 to 11. If numbers were counted as text, ordering would
    ''' place 10 right after 1 and could repeat numbers.
    ''' </summary>
    <Fact>
    Public Sub BidNumbersCountPastNineAsNumbers()
        Fresh(2)
        Using main = StartMain()
            For i = 1 To 11
                EnterPayment(main, 1)
                main.btnAmStorePaymentInfo.PerformClick()
            Next
        End Using
        Assert.Equal(Enumerable.Range(1, 11), Bidders().Select(Function(b) CInt(b("BidNum"))).OrderBy(Function(n) n))
    End Sub

End Class
