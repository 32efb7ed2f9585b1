Public Class frmReports
    Private Sub frmReports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.CenterToParent()

        With cboReportType.Items
            .Add("No Selection")
            .Add("Bidder List")
            .Add("Status List")
            .Add("Charge List Processed")
            .Add("Charge List Unprocessed")
            .Add("Charge List Declined")
            .Add("Total Report") 'Total amount of active records, processed ok, unprocessed and declined
            .Add("Decline Report") 'Active records that returned a decline message
            .Add("Split Bidder List") 'Bidder list split over multiple pages.
        End With
        ' Setting the index raises SelectedIndexChanged. "No Selection" matches no Case, so no
        ' report loads on open.
        cboReportType.SelectedIndex = 0

        Me.ReportViewer2.RefreshReport()

    End Sub


    Private Sub cboReportType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboReportType.SelectedIndexChanged

        Dim sEmbeddedReport As String = "" 'Set the embedded rdlc to "" to do nothing and just show a blank page.
        Dim reportDataSource As New Microsoft.Reporting.WinForms.ReportDataSource

        Select Case cboReportType.Text
            Case "Bidder List"
                sEmbeddedReport = "qCheck.BiddersList.rdlc"
                Dim lSortedData = From row In DAL.BidderOperations.GetBidders _
                                Order By row("BidNum") Ascending, _
                                         row("OrderNo") Ascending

                Dim LData = lSortedData.ToList

                'Now use the base csv class to update the report dataset
                Dim CData As New CSVData
                CData.LoadCSV(DAL.GetInstallPath + "\qCheck.DB", True)

                Dim TmpTable As DataTable = New DataTable
                ' The assignment shares the table held by CData, so Clear also empties CData's
                ' first table. That is why the CSV is loaded again before its rows are read below.
                TmpTable = CData.CSVDataSet.Tables(0)
                TmpTable.Clear()

                CData.LoadCSV(DAL.GetInstallPath + "\qCheck.DB", True)
                ' The index runs over the CSV row count but reads LData, so LData must have at
                ' least as many rows as the CSV table.
                For Index As Integer = 0 To CData.CSVDataSet.Tables(0).Rows.Count - 1
                    TmpTable.ImportRow(LData(Index)) 'Add the row in the correct order
                Next
                ' The shared Bidders table is emptied so rows from the previous report do not
                ' carry over.
                Bdrs.Bidders.Clear()

                'Add the missing columns. Keeping the correct column order in the output
                For Each ThereRow As DataRow In TmpTable.Rows
                    For Each MyRow As DataRow In CData.CSVDataSet.Tables(0).Rows
                        ' Rows are copied from the CSV table so every CSV column appears in the
                        ' report. A CSV row is copied once for each filtered row whose first
                        ' column text equals its own, and rows come out in the sorted order.
                        If ThereRow(0).ToString = MyRow(0).ToString Then
                            Bdrs.Bidders.ImportRow(MyRow)
                        End If
                    Next
                Next

                reportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource("dsBidderList", Me.Bdrs.Tables("Bidders"))


            Case "Status List"
                sEmbeddedReport = "qCheck.StatusList.rdlc"
                ' BidNum and OrderNo are converted to Int32 so bidder 9 sorts before bidder 10.
                Dim lSortedData = From row In DAL.BidderOperations.GetBidders _
                                Order By row("Status") Ascending, _
                                         Convert.ToInt32(row("BidNum")) Ascending, _
                                         Convert.ToInt32(row("orderNo")) Ascending
                Dim LData = lSortedData.ToList

                'Now use the base csv class to update the report dataset
                Dim CData As New CSVData
                CData.LoadCSV(DAL.GetInstallPath + "\qCheck.DB", True)

                Dim TmpTable As DataTable = New DataTable
                TmpTable = CData.CSVDataSet.Tables(0)
                TmpTable.Clear()

                'A seperate table used as a store of sorted columns/rows
                Dim MyTable As New DataTable
                MyTable = TmpTable.Clone 'Get the table structure from the main table

                'Change some fields to ints
                MyTable.Columns(2).DataType = GetType(System.Int32)
                MyTable.Columns(1).DataType = GetType(System.Int32)

                MyTable.DefaultView.Sort = "Status, BidNum, OrderNo"
                MyTable.AcceptChanges() 'Apply all changes

                TmpTable.Dispose()

                TmpTable = New DataTable
                TmpTable = MyTable.Clone

                TmpTable.DefaultView.Sort = "Status, BidNum, OrderNo"

                CData.LoadCSV(DAL.GetInstallPath + "\qCheck.DB", True)
                For Index As Integer = 0 To CData.CSVDataSet.Tables(0).Rows.Count - 1
                    TmpTable.ImportRow(LData(Index)) 'Add the row in the correct order
                Next

                Bdrs.Bidders.Clear()

                ' Only the last Sort value set on a view takes effect.
                Bdrs.Bidders.DefaultView.Sort = "Status"
                Bdrs.Bidders.DefaultView.Sort = "Status, BidNum, OrderNo"
                Bdrs.Bidders.DefaultView.ApplyDefaultSort = True

                TmpTable.DefaultView.Sort = "Status, BidNum, OrderNo"

                'Add the missing columns. Keeping the correct column order in the output
                For Each MyRow As DataRow In CData.CSVDataSet.Tables(0).Rows
                    For Each ThereRow As DataRow In TmpTable.Rows
                        If ThereRow(0).ToString = MyRow(0).ToString Then
                            Bdrs.Bidders.ImportRow(MyRow)
                        End If
                    Next
                Next

                reportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource("dsStatusList", Me.Bdrs.Tables("Bidders"))

            Case "Charge List Declined"
                sEmbeddedReport = "qCheck.ChargeListDeclined.rdlc"
                ' Both conditions are evaluated, since And does not short-circuit. A row counts as
                ' declined when it has an error message and its result, in upper case, is not
                ' SUCCESS.
                Dim lSortedData = From row In DAL.BidderOperations.GetBidders _
                                Where row("ErrorMessage").Length > 0 And row("Result").ToUpper() <> "SUCCESS" _
                                Order By row("BidNum") Ascending, _
                                         row("OrderNo") Ascending

                Dim LData = lSortedData.ToList

                'Now use the base csv class to update the report dataset
                Dim CData As New CSVData
                CData.LoadCSV(DAL.GetInstallPath + "\qCheck.DB", True)

                'A seperate table used as a store of sorted columns/rows
                Dim MyTable As New DataTable
                MyTable = CData.CSVDataSet.Tables(0)
                MyTable.Clear()

                CData.LoadCSV(DAL.GetInstallPath + "\qCheck.DB", True)
                ' Here the loop bound is the filtered list, so any number of matches, including
                ' none, is handled.
                For Index As Integer = 0 To LData.Count - 1
                    MyTable.ImportRow(LData(Index)) 'Add the row in the correct order
                Next
                Bdrs.Bidders.Clear()

                'Add the missing columns. Keeping the correct column order in the output
                For Each ThereRow As DataRow In MyTable.Rows
                    For Each MyRow As DataRow In CData.CSVDataSet.Tables(0).Rows
                        If ThereRow(0).ToString = MyRow(0).ToString Then
                            Bdrs.Bidders.ImportRow(MyRow)
                        End If
                    Next
                Next

                reportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource("dsChargeList", Me.Bdrs.Tables("Bidders"))

            Case "Charge List Unprocessed"
                sEmbeddedReport = "qCheck.ChargeListUnprocessed.rdlc"
                ' Only rows whose Result is empty are listed as unprocessed.
                Dim lSortedData = From row In DAL.BidderOperations.GetBidders _
                                Where row("Result") = "" _
                                Order By row("BidNum") Ascending, _
                                         row("OrderNo") Ascending

                Dim LData = lSortedData.ToList

                'Now use the base csv class to update the report dataset
                Dim CData As New CSVData
                CData.LoadCSV(DAL.GetInstallPath + "\qCheck.DB", True)

                'A seperate table used as a store of sorted columns/rows
                Dim MyTable As New DataTable
                MyTable = CData.CSVDataSet.Tables(0)
                MyTable.Clear()

                CData.LoadCSV(DAL.GetInstallPath + "\qCheck.DB", True)
                For Index As Integer = 0 To LData.Count - 1
                    MyTable.ImportRow(LData(Index)) 'Add the row in the correct order
                Next
                Bdrs.Bidders.Clear()

                'Add the missing columns. Keeping the correct column order in the output
                For Each ThereRow As DataRow In MyTable.Rows
                    For Each MyRow As DataRow In CData.CSVDataSet.Tables(0).Rows
                        If ThereRow(0).ToString = MyRow(0).ToString Then
                            Bdrs.Bidders.ImportRow(MyRow)
                        End If
                    Next
                Next

                reportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource("dsChargeList", Me.Bdrs.Tables("Bidders"))

            Case "Charge List Processed"
                sEmbeddedReport = "qCheck.ChargeListProcessed.rdlc"
                ' The Result text must equal "SUCCESS" for the row to count as processed.
                Dim lSortedData = From row In DAL.BidderOperations.GetBidders _
                                Where row("Result") = "SUCCESS" _
                                Order By row("BidNum") Ascending, _
                                         row("OrderNo") Ascending

                Dim LData = lSortedData.ToList

                'Now use the base csv class to update the report dataset
                Dim CData As New CSVData
                CData.LoadCSV(DAL.GetInstallPath + "\qCheck.DB", True)

                'A seperate table used as a store of sorted columns/rows
                Dim MyTable As New DataTable
                MyTable = CData.CSVDataSet.Tables(0)
                MyTable.Clear()

                CData.LoadCSV(DAL.GetInstallPath + "\qCheck.DB", True)
                For Index As Integer = 0 To LData.Count - 1
                    MyTable.ImportRow(LData(Index)) 'Add the row in the correct order
                Next
                Bdrs.Bidders.Clear()

                'Add the missing columns. Keeping the correct column order in the output
                For Each ThereRow As DataRow In MyTable.Rows
                    For Each MyRow As DataRow In CData.CSVDataSet.Tables(0).Rows
                        If ThereRow(0).ToString = MyRow(0).ToString Then
                            Bdrs.Bidders.ImportRow(MyRow)
                        End If
                    Next
                Next

                reportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource("dsChargeList", Me.Bdrs.Tables("Bidders"))


            Case "Total Report"
                sEmbeddedReport = "qCheck.TotalList.rdlc"
                ' Rows with an Amount of zero or less are left out of the totals.
                Dim lSortedData = From row In DAL.BidderOperations.GetBidders _
                                Where row("Amount") > 0 _
                                Order By row("BidNum") Ascending, _
                                         row("OrderNo") Ascending

                Dim LData = lSortedData.ToList

                'Now use the base csv class to update the report dataset
                Dim CData As New CSVData
                CData.LoadCSV(DAL.GetInstallPath + "\qCheck.DB", True)

                'A seperate table used as a store of sorted columns/rows
                Dim MyTable As New DataTable
                MyTable = CData.CSVDataSet.Tables(0)
                MyTable.Clear()

                CData.LoadCSV(DAL.GetInstallPath + "\qCheck.DB", True)
                For Index As Integer = 0 To LData.Count - 1
                    MyTable.ImportRow(LData(Index)) 'Add the row in the correct order
                Next
                Bdrs.Bidders.Clear()

                'Add the missing columns. Keeping the correct column order in the output
                For Each ThereRow As DataRow In MyTable.Rows
                    For Each MyRow As DataRow In CData.CSVDataSet.Tables(0).Rows
                        If ThereRow(0).ToString = MyRow(0).ToString Then
                            Bdrs.Bidders.ImportRow(MyRow)
                        End If
                    Next
                Next

                reportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource("dsTotalList", Me.Bdrs.Tables("Bidders"))

            Case "Decline Report"
                sEmbeddedReport = "qCheck.DeclineReport.rdlc"
                ' This uses the same filter as Charge List Declined but binds a different report
                ' and dataset name.
                Dim lSortedData = From row In DAL.BidderOperations.GetBidders _
                                Where row("ErrorMessage").Length > 0 And row("Result").ToUpper() <> "SUCCESS" _
                                Order By row("BidNum") Ascending, _
                                         row("OrderNo") Ascending

                Dim LData = lSortedData.ToList

                'Now use the base csv class to update the report dataset
                Dim CData As New CSVData
                CData.LoadCSV(DAL.GetInstallPath + "\qCheck.DB", True)

                'A seperate table used as a store of sorted columns/rows
                Dim MyTable As New DataTable
                MyTable = CData.CSVDataSet.Tables(0)
                MyTable.Clear()

                CData.LoadCSV(DAL.GetInstallPath + "\qCheck.DB", True)
                For Index As Integer = 0 To LData.Count - 1
                    MyTable.ImportRow(LData(Index)) 'Add the row in the correct order
                Next
                Bdrs.Bidders.Clear()

                'Add the missing columns. Keeping the correct column order in the output
                For Each ThereRow As DataRow In MyTable.Rows
                    For Each MyRow As DataRow In CData.CSVDataSet.Tables(0).Rows
                        If ThereRow(0).ToString = MyRow(0).ToString Then
                            Bdrs.Bidders.ImportRow(MyRow)
                        End If
                    Next
                Next

                reportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource("dsDeclineReport", Me.Bdrs.Tables("Bidders"))

            Case "Split Bidder List"
                sEmbeddedReport = "qCheck.SplitBidderList.rdlc"
                ' The sort is on the text of BidNum, so "10" comes before "9". The grouping below
                ' only needs equal bid numbers to sit next to each other.
                Dim lSortedData = From row In DAL.BidderOperations.GetBidders _
                                Order By row("BidNum").ToString()

                Dim LData = lSortedData.ToList

                'Now use the base csv class to update the report dataset
                Dim CData As New CSVData
                CData.LoadCSV(DAL.GetInstallPath + "\qCheck.DB", True)

                'A seperate table used as a store of sorted columns/rows
                Dim MyTable As New DataTable
                MyTable = CData.CSVDataSet.Tables(0)
                MyTable.Clear()

                CData.LoadCSV(DAL.GetInstallPath + "\qCheck.DB", True)
                For Index As Integer = 0 To LData.Count - 1
                    MyTable.ImportRow(LData(Index)) 'Add the row in the correct order
                Next
                Bdrs.Bidders.Clear()

                'Add the missing columns. Keeping the correct column order in the output
                For Each MyRow As DataRow In CData.CSVDataSet.Tables(0).Rows
                    ' The matching rows are walked in BidNum order, but the copied rows still
                    ' follow the CSV row order.
                    For Each TmpTblRow As DataRow In MyTable.Select(Nothing, "BidNum")
                        If TmpTblRow(0).ToString = MyRow(0).ToString Then
                            Bdrs.Bidders.ImportRow(MyRow)
                        End If
                    Next
                Next

                'Now sort the rows. The data is sorted by bid num once the data is selected back
                'from the dataset. Description and amount will be added to the report at print time
                Dim FinalSortedList As New List(Of DataRow)
                Dim tempList As New List(Of DataRow)
                ' Select with no filter returns every row, sorted by the type of the BidNum
                ' column.
                Dim rows() As DataRow = Bdrs.Bidders.Select(Nothing, "BidNum")

                Dim sLastBidNum As String
                For Index As Integer = 0 To rows.Count - 1
                    ' Groups form from runs of equal column 1 text. The Index = 0 test covers the
                    ' first row, when sLastBidNum has no value yet.
                    If sLastBidNum = rows(Index)(1).ToString() Or Index = 0 Then
                        tempList.Add(rows(Index))
                    Else
                        ' Only bid numbers with more than one row are kept. For example, bid
                        ' numbers 5, 5, 7, 8, 8, 8 give the five rows for 5 and 8, and 7 is
                        ' dropped.
                        If tempList.Count > 1 Then
                            For Each Row As DataRow In tempList
                                FinalSortedList.Add(Row)
                            Next

                        End If
                        tempList = New List(Of DataRow)
                        tempList.Add(rows(Index))
                    End If
                    sLastBidNum = rows(Index)(1).ToString()
                Next
                'Add the last group to the final list
                If tempList.Count > 1 Then
                    For Each Row As DataRow In tempList
                        FinalSortedList.Add(Row)
                    Next
                End If

                ' This data source is a table of the filtered rows rather than the Bidders table, so
                ' bidders with a single entry never reach the report; as a table its fields carry
                ' the column names.
                reportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource("dsSplitBidderList", If(FinalSortedList.Count > 0, FinalSortedList.CopyToDataTable(), Bdrs.Bidders.Clone()))

        End Select

        If sEmbeddedReport <> "" Then ShowReport(sEmbeddedReport, reportDataSource)

    End Sub

    Private Sub ShowReport(ByVal sEmbeddedReport As String, ByVal reportDataSource As Microsoft.Reporting.WinForms.ReportDataSource)

        'programaticly setting up reportviewer1
        ReportViewer1.LocalReport.ReportEmbeddedResource = sEmbeddedReport
        ' Data sources are cleared first so that only the current report's source is bound. Its
        ' name must match the dataset name inside the rdlc.
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(reportDataSource)
        ' RefreshReport is needed to render after the resource or data changes.
        ReportViewer1.RefreshReport()

    End Sub
End Class
