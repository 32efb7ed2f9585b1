' A dialog that lists every stored record for one bidder number and lets the user delete a payment
' source, ask the owner to add another, or set a new amount on the selected record. Records are
' matched against rows read from the CSV file qCheck.DB and copied into Bdrs.Bidders, which feeds
' the grid. Each button reports its outcome to the owner by raising one of the events and then
' closes the form. The owner must supply at least one row, since the bid number is read from the
' first one.
Imports qCheck

Public Class frmExistingBidder
    Public Event RecordSelected(ByVal bidder As DataRow)
    ''' <summary>
    ''' Raised only after DeleteBidder reports success, carrying the deleted record's DBID.
    ''' </summary>
    Public Event BidderDeleted(ByVal DBID As Guid)
    Public Event AddAnotherPaySource(ByVal DBID As Guid)
    Public Event ExitWithoutChanges()
    Public Event AmountAdded()
    Dim dt As DataTable
    ''' <summary>
    ''' Overwritten in ShowData with a fresh lookup by bid number, so it holds the stored records
    ''' rather than the list passed in.
    ''' </summary>
    Dim mBidders As List(Of DataRow)

    Public Sub New(ByRef bidders As List(Of DataRow))
        InitializeComponent()
        mBidders = bidders
        ShowData(bidders)
    End Sub

    Private Sub ShowData(ByRef Bidders As List(Of DataRow))
        grd.AutoGenerateColumns = False 'Since i used the designer, this line was added automatically so that visual studio won't generate additional columns
        ' Column 1 of the first passed row is the bid number; an empty list fails here.
        Dim lBidNum As Integer = Convert.ToInt32(Bidders(0)(1).ToString)
        Dim c As New CSVData
        c.LoadCSV(DAL.GetInstallPath() & "\qCheck.DB", True)
        mBidders = DAL.BidderOperations.GetBidders(lBidNum)
        For Each Row As DataRow In c.CSVDataSet.Tables(0).Rows
            For Each BidRow As DataRow In mBidders
                ' A file row is imported only when its first three columns (DBID, BidNum and
                ' OrderNo in the order used by btnAddAmount_Click) all match a looked-up record.
                If BidRow.Item(1).ToString = Row.Item(1).ToString And BidRow.Item(0).ToString = Row.Item(0).ToString And Row.Item(2).ToString = BidRow.Item(2).ToString Then
                    Bdrs.Bidders.ImportRow(Row)

                End If
            Next

        Next
        ' The label reads the first imported row, so this fails if no file row matched.
        grd.DataSource = Bdrs.Bidders
        'the one below is a label control and lblbidder is the Label Control's name.
        lblBidder.Text = Bdrs.Bidders(0).BidNum
    End Sub


    Private Sub frmExistingBidder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CenterToParent()
    End Sub

    ''' <summary>
    ''' Deletes the selected payment source
    ''' </summary>
    ''' <param name="sender">System generated</param>
    ''' <param name="e">System generated</param>
    ''' <remarks>
    ''' Deletes the selected payment source. may Remove the entire bidder record.  May just clear the payment source fields.
    ''' </remarks>
    Private Sub btnDeletePaymentSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletePaymentSource.Click
        If grd.CurrentRow.Index = -1 Then Return
        Dim DBID As Guid = grd.CurrentRow.Cells("colDBID").Value
        If MsgBox("Are you sure you want to delete this record?", MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "Confirm Delete") = MsgBoxResult.No Then Return
        Dim BidNo As Integer = grd.CurrentRow.Cells("colBidderNo").Value
        Dim NumRecs As Integer = DAL.BidderOperations.GetBidderCount(BidNo)
        ' With two or more records, this row alone is deleted. With exactly one, the bidder is
        ' kept and only its payment fields are cleared.
        If NumRecs <> 1 Then
            'Delete entire bidder record
            If DAL.BidderOperations.DeleteBidder(DBID.ToString) Then
                RaiseEvent BidderDeleted(DBID)
            End If
        Else
            If Not DAL.BidderOperations.ClearPaymentInfo(BidNo) Then
                MsgBox("Fail")
            End If
        End If
        ' Runs after either branch, whether or not the data call succeeded.
        DAL.BidderOperations.ExportCardList()
        Me.Close()
    End Sub


    ''' <summary>
    ''' Pass it up to the parent.
    ''' </summary>
    ''' <param name="sender">system generated</param>
    ''' <param name="e">system generated</param>
    Private Sub btnAddAnotherPaymentSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAnotherPaymentSource.Click
        If grd.CurrentRow.Index = -1 Then Return
        Dim DBID As Guid = grd.CurrentRow.Cells("colDBID").Value
        RaiseEvent AddAnotherPaySource(DBID)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Tell the parent to leave without doing anything
    ''' </summary>
    ''' <param name="sender">system generated</param>
    ''' <param name="e">system generated</param>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        RaiseEvent ExitWithoutChanges()
        Me.Close()
    End Sub

    Private Sub btnAddAmount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAmount.Click
        If grd.CurrentRow.Index = -1 Then Return
        Dim NewAmount As String = InputBox("Enter New Amount For Selected Bidder", "Enter New Amount")
        ' Any non-numeric text, including the empty result of Cancel, closes the form as
        ' unchanged.
        If Not IsNumeric(NewAmount) Then
            'Cancel button
            RaiseEvent ExitWithoutChanges()
            Me.Close()
            Return
        End If

        ' "25" becomes "25.00". The parsed Double is the same either way.
        If InStr(NewAmount.ToString, ".", CompareMethod.Text) = 0 Then
            NewAmount = NewAmount & ".00"
        End If

        Dim dblAmount As Double = 0
        Double.TryParse(NewAmount, dblAmount)


        Dim oID As Guid = grd.CurrentRow.Cells("colDBID").Value

        Dim lBidder = qCheck.DAL.BidderOperations.GetBidder(oID.ToString)


        ' A Limit of 0 means no limit. With Limit 100, 150 is rejected and the form stays open;
        ' with Limit 0, any amount passes.
        If dblAmount > lBidder.Item("Limit") And lBidder.Item("Limit") <> 0 Then
            MsgBox("Amount is greater than the Limit!", MsgBoxStyle.Critical, "Amount Greater Than Limit")
            Return
        End If

        Dim Vals(30) As Object
        lBidder.Item("Amount") = dblAmount
        With lBidder
            ' Rows.Add maps these 31 values by position, so this order must match the column order
            ' of the CSV table.
            Vals = {.Item("DBID"), .Item("BidNum"), .Item("OrderNo"), .Item("FirstName"), .Item("LastName"), .Item("qCheckID"),
                  .Item("CardType"), .Item("Last4"), .Item("ExpDate"), .Item("Limit"), .Item("Status"), .Item("Amount"),
                  .Item("Result"), .Item("CardLName"), .Item("CardFName"), .Item("StreetAddress"), .Item("StreetAddress2"),
                  .Item("City"), .Item("State"), .Item("Zipcode"), .Item("Country"), .Item("Phone"), .Item("Email"),
                  .Item("CheckRoutingNumber"), .Item("AccountNumberLast4"), .Item("CheckNumber"), .Item("CCN"),
                  .Item("CheckAccountNumber"), .Item("CheckAccountFirstName"), .Item("CheckAccountLastName"), .Item("TableHost")}

        End With
        Dim c As New CSVData
        c.LoadCSV(qCheck.DAL.GetInstallPath() & "\qCheck.DB", True)
        For x As Integer = 0 To c.CSVDataSet.Tables(0).Rows.Count - 1
            ' The match is removed and re-added with the new values, so it moves to the end of the
            ' table. The file is saved at each match.
            If c.CSVDataSet.Tables(0).Rows(x).Item(0).ToString = oID.ToString Then
                c.CSVDataSet.Tables(0).Rows.Remove(c.CSVDataSet.Tables(0).Rows(x))
                c.CSVDataSet.Tables(0).Rows.Add(Vals)
                c.CSVDataSet.AcceptChanges()
                c.SaveAsCSV(qCheck.DAL.GetInstallPath() & "\qCheck.DB")
            End If
        Next

        MsgBox("Amount Added To Selected Bidder", MsgBoxStyle.Information, "Amount Added")

        RaiseEvent AmountAdded()
        Me.Close()
    End Sub

    Private Sub grd_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles grd.DataError
        ' Handling DataError stops the grid from showing its default error dialog; only the column
        ' index is logged.
        Console.WriteLine(e.ColumnIndex.ToString & " ")
    End Sub
End Class
