Imports qCheck

''' <summary>The reports, read from what frmReports hands the ReportViewer.</summary>
Public Class ReportsTests

    ''' <summary>
    ''' Builds five stored rows. 101 has two orders and one SUCCESS. 102 has no amount. 9 is
    ''' DECLINED. 103 has Result "Error".
    ''' </summary>
    Private Shared Function Sample() As frmReports
        Fresh(1)
        AddBidder("101", "1", "DOE", amount:="25", result:="SUCCESS")
        AddBidder("101", "2", "DOE", amount:="10")
        AddBidder("102", "1", "SMITH")
        AddBidder("9", "1", "BROWN", amount:="5", result:="DECLINED", errorMessage:="200-DECLINE")
        AddBidder("103", "1", "WHITE", amount:="40", result:="Error", errorMessage:="300-Invalid Customer Vault Id")
        Dim reports As New frmReports()
        reports.Show()
        Return reports
    End Function

    ''' <summary>Chooses a report and returns its name and its rows as "bid/order", in order.</summary>
    Private Shared Function Report(ByVal reports As frmReports, ByVal name As String) As String()
        ' Choosing the item makes the form load the report. The rows are read from the single data
        ' source's DefaultView, so they follow its sort and filter. The embedded report resource
        ' name comes first in the result.
        reports.cboReportType.SelectedItem = name
        Dim viewer = reports.ReportViewer1
        Dim rows = CType(viewer.LocalReport.DataSources.Single().Value, DataTable).DefaultView.Cast(Of DataRowView).Select(Function(v) v.Row)
        Return {viewer.LocalReport.ReportEmbeddedResource}.Concat(rows.Select(Function(r) r("BidNum").ToString() & "/" & r("OrderNo").ToString())).ToArray()
    End Function

    <Fact>
    Public Sub ReportsShowTheirRows()
        Using reports = Sample()
            ' With no selection, no data source is attached.
            Assert.Equal("No Selection", reports.cboReportType.Text)
            Assert.Empty(reports.ReportViewer1.LocalReport.DataSources)
            ' The Bidder List sorts bid numbers as text, so 9 comes last. The Status List puts 9
            ' first.
            Assert.Equal({"qCheck.BiddersList.rdlc", "101/1", "101/2", "102/1", "103/1", "9/1"}, Report(reports, "Bidder List"))
            Assert.Equal(5, reports.ReportViewer1.Grid.Rows.Count)
            Assert.Equal({"qCheck.StatusList.rdlc", "9/1", "101/1", "101/2", "102/1", "103/1"}, Report(reports, "Status List"))
        End Using
    End Sub

    <Fact>
    Public Sub ChargeTotalDeclineAndSplitSelections()
        Using reports = Sample()
            ' Processed holds only SUCCESS. Unprocessed holds rows with no Result. Declined holds
            ' both DECLINED and Error. Total holds rows with an amount, so 102 is left out.
            ' Decline matches Declined. Split holds the bidder with two orders.
            Assert.Equal({"qCheck.ChargeListProcessed.rdlc", "101/1"}, Report(reports, "Charge List Processed"))
            Assert.Equal({"qCheck.ChargeListUnprocessed.rdlc", "101/2", "102/1"}, Report(reports, "Charge List Unprocessed"))
            Assert.Equal({"qCheck.ChargeListDeclined.rdlc", "103/1", "9/1"}, Report(reports, "Charge List Declined"))
            Assert.Equal({"qCheck.TotalList.rdlc", "101/1", "101/2", "103/1", "9/1"}, Report(reports, "Total Report"))
            Assert.Equal({"qCheck.DeclineReport.rdlc", "103/1", "9/1"}, Report(reports, "Decline Report"))
            Assert.Equal({"qCheck.SplitBidderList.rdlc", "101/1", "101/2"}, Report(reports, "Split Bidder List"))
        End Using
    End Sub

End Class
