Imports qCheck

''' <summary>Modify Bidders and Checkout.</summary>
Public Class ModifyBiddersTests

    ''' <summary>
    ''' Builds five stored rows and shows the bidders form. Bidder 101 has two payment sources.
    ''' Bidder 102 has limit 50 and no amount. Bidder 9 has a blank limit and card type.
    ''' </summary>
    Private Shared Function Sample() As frmBidders
        Fresh(3)
        AddBidder("101", "1", "DOE", amount:="25")
        AddBidder("101", "2", "DOE", amount:="10", cardType:="MC")
        AddBidder("102", "1", "SMITH", limit:="50")
        AddBidder("9", "1", "BROWN", limit:="", cardType:="")
        AddBidder("103", "1", "WHITE", amount:="40")
        Dim bidders As New frmBidders()
        bidders.Show()
        Return bidders
    End Function

    ''' <summary>
    ''' Finds the grid row by bid number (column 1) and order number (column 2) and makes it current
    ''' so the form's buttons act on it. And, unlike AndAlso, runs both CInt conversions on every
    ''' row.
    ''' </summary>
    Private Shared Function RowOf(ByVal bidders As frmBidders, ByVal bidNo As Integer, Optional ByVal orderNo As Integer = 1) As Integer
        Dim row = bidders.grd.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells(1).Value) = bidNo And CInt(r.Cells(2).Value) = orderNo)
        bidders.grd.CurrentCell = bidders.grd(1, row.Index)
        Return row.Index
    End Function

    ''' <summary>
    ''' First returns only the first stored row, which for 101 is whichever payment source comes
    ''' first.
    ''' </summary>
    Private Shared Function Stored(ByVal bidNo As String) As DataRow
        Return TestProgram.Bidders().First(Function(b) b("BidNum").ToString() = bidNo)
    End Function

    <Fact>
    Public Sub ModifyBiddersFindsUpdatesDeletesAndChecksOut()
        Using bidders = Sample()
            ' The grid sorts numerically, so bid 9 comes before 101.
            Assert.Equal({9, 101, 101, 102, 103}, bidders.grd.Rows.Cast(Of DataGridViewRow).Select(Function(g) CInt(g.Cells(1).Value)))
            bidders.txtFindLastName.Text = "SMITH"
            bidders.btnFind.PerformClick()
            Assert.Equal("102", bidders.grd.CurrentRow.Cells(1).Value.ToString())
            bidders.txtFindLastName.Text = "JONES"
            ' A failed find answers its first box with Yes. The not-found text is then the last
            ' box shown.
            Dim said = Dialogs.Answer(Sub() bidders.btnFind.PerformClick(), DialogResult.Yes)
            Assert.Equal("Cannot Find Bidder JONES, Check The Lastname And Try Again", said.Last())

            ' Delete asks about the bidder stepped to.
            bidders.btnFirstItem.PerformClick()
            ' Grid order is 9, 101/1, 101/2, so First then Next lands on 101, and Delete names
            ' that bidder. Answering No keeps the row.
            bidders.btnNext.PerformClick()
            Assert.Contains("For Bid Number: 101 ", Dialogs.Answer(Sub() bidders.btnDelete.PerformClick(), DialogResult.No).Single())

            Dim r = RowOf(bidders, 102)
            ' Columns 11 and 13 are Limit and Amount. Update stores them with two decimals.
            bidders.grd(11, r).Value = 20D
            bidders.grd(13, r).Value = 15D
            bidders.btnUpdate.PerformClick()
            Assert.Equal({"20.00", "15.00"}, {Stored("102")("Limit"), Stored("102")("Amount")})

            RowOf(bidders, 103)
            bidders.txtChangeBidNo.Text = "104"
            ' Changing the bid number asks for confirmation, and Yes moves WHITE's row to 104.
            Dialogs.Answer(Sub() bidders.btnUpdate.PerformClick(), DialogResult.Yes)
            Assert.Equal("WHITE", Stored("104")("LastName"))

            RowOf(bidders, 9)
            Dialogs.Answer(Sub() bidders.btnDelete.PerformClick(), DialogResult.Yes)
            Assert.DoesNotContain(TestProgram.Bidders(), Function(b) b("BidNum").ToString() = "9")

            RowOf(bidders, 104)
            Dim shown As New List(Of String)
            ' The checkout form goes to the callback, which records the bidder and row count,
            ' switches to the second entry and records them again. BeginInvoke delays the Update
            ' click until after the callback returns and the form's modal loop is running.
            ' Returning True keeps the form from being answered automatically.
            Dialogs.Answer(Sub() bidders.btnCheckout.PerformClick(),
                Function(f)
                    Dim checkout = CType(f, frmCheckout)
                    shown.Add(checkout.cboBidder.Text)
                    shown.Add(checkout.grd.Rows.Count.ToString())
                    checkout.cboBidder.SelectedIndex = 1
                    shown.Add(checkout.cboBidder.Text)
                    shown.Add(checkout.grd.Rows.Count.ToString())
                    checkout.BeginInvoke(Sub() checkout.btnUpdate.PerformClick())
                    Return True
                End Function)
            ' Bidder 104 shows one row. The second entry is 101, which has two payment sources.
            Assert.Equal({"104", "1", "101", "2"}, shown)
        End Using
    End Sub

    <Fact>
    Public Sub AmountsAboveTheLimitAndBidNumbersInUseAreRefused()
        Using bidders = Sample()
            Dim r = RowOf(bidders, 102)
            ' 60 is above bidder 102's limit of 50, so Update refuses and the stored amount stays
            ' "0".
            bidders.grd(13, r).Value = 60D
            Dim said = Dialogs.Answer(Sub() bidders.btnUpdate.PerformClick())
            Assert.Equal({"Amount Greater Than Limit Amount." & vbCrLf & vbCrLf & "Bidder number 102"}, said)
            Assert.Equal("0", Stored("102")("Amount"))

            RowOf(bidders, 103)
            bidders.txtChangeBidNo.Text = "101"
            said = Dialogs.Answer(Sub() bidders.btnUpdate.PerformClick(), DialogResult.Yes)
            ' Moving 103 to a number already in use is refused after the Yes, and WHITE stays
            ' under 103.
            Assert.Equal("Bid # 101 is used already. Please change to another #.", said.Last())
            Assert.Equal("WHITE", Stored("103")("LastName"))
        End Using

        ' The checkout is built directly from bidder 102's stored rows, so it holds one grid row.
        Using checkout As New frmCheckout(TestProgram.Bidders().Where(Function(b) b("BidNum").ToString() = "102").ToList())
            checkout.Show()
            ' Types through the grid's editing control, so the amount goes through the same
            ' edit-and-commit path a user's typing would.
            Dim typeAmount = Sub(amount As String)
                                 checkout.grd.CurrentCell = checkout.grd("colAmount", 0)
                                 checkout.grd.BeginEdit(True)
                                 checkout.grd.EditingControl.Text = amount
                                 checkout.grd.EndEdit()
                             End Sub
            typeAmount("60")
            ' An amount over the limit shows the box, keeps the window open and leaves the stored
            ' amount alone. 45 fits the limit of 50, so that Update closes the window and saves
            ' it.
            Assert.Equal({"Amount greater than Limit Amount"}, Dialogs.Answer(Sub() checkout.btnUpdate.PerformClick()))
            Assert.True(checkout.Visible)
            Assert.Equal("0", Stored("102")("Amount"))
            typeAmount("45")
            checkout.btnUpdate.PerformClick()
            Assert.False(checkout.Visible)
        End Using
        Assert.Equal("45", Stored("102")("Amount"))
    End Sub

End Class
