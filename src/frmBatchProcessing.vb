' Lets an operator review the open batch's bidders in a grid, edit each Amount and Limit, and then
' obtain qCheck IDs and charge bidders through cEpn, keeping the qCheck.DB CSV file in the install
' folder in step. GetData fills the grid with file rows whose key matches a bidder from the open
' batch. CreateQCheckIDs, ProcessPayments and SaveChanges each copy the grid's current rows into a
' table shaped like the file. They then rebuild every matched bidder's file row from mBidders,
' taking only Amount and Limit from the grid, and save the file after each replaced row. When the
' form is built with a command-line mode, Shown runs one action and closes the form, and the
' summary and no-record message boxes are skipped.
Imports qCheck.cEpn

Public Class frmBatchProcessing

    ''' <summary>
    ''' Bidder rows of the open batch, reloaded by GetData. Every row written back to the file is
    ''' built from these rows, so the grid contributes only Amount and Limit. The ID and charge
    ''' lists are also chosen from these rows.
    ''' </summary>
    Private mBidders As List(Of DataRow)
    ''' <summary>
    ''' Set once by the constructor. Shown reads it to run an action unattended, and the summary
    ''' boxes check it before they appear.
    ''' </summary>
    Private mCommandLineMode As frmMain.CommandLineModeEnum = frmMain.CommandLineModeEnum.None

    Private Sub frmBatchProcessing_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

            ' Edits left in the grid are written to the file when the form closes, whether through
            ' Exit or the window's close button.
            SaveChanges()

    End Sub

    Private Sub frmBatchProcessing_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToParent()

        ' The grid is filled before the credentials are copied. Shown, which runs the command-line
        ' actions, fires after Load, so those actions see both the grid and the credentials.
        GetData()
        ' These boxes, not the settings, supply the client code and password to cEpn. SaveChanges
        ' stores them again on exit.
        txtBatchScreenClientCode.Text = DAL.SettingOperations.Settings.SmsClientCode
        txtBatchScreenPassword.Text = DAL.SettingOperations.Settings.SmsPw

    End Sub
    Private Sub GetData()
        mBidders = DAL.BidderOperations.GetBiddersForOpenBatch

        ' The file is read once so that NewTable gets the file's columns with no rows, and then
        ' read again so the loop below has the file's rows to match against.
        Dim csvData As New CSVData
        csvData.LoadCSV(DAL.GetInstallPath & "\qCheck.DB", True)

        Dim NewTable As New DataTable
        NewTable = csvData.CSVDataSet.Tables(0)
        NewTable.Clear()
        csvData.LoadCSV(DAL.GetInstallPath & "\qCheck.DB", True)
        For Index As Integer = 0 To mBidders.Count - 1
            NewTable.ImportRow(mBidders.Item(Index))
        Next

        Me.Bdrs.Processing.Clear()
        ' A file row is shown only when its first column matches a bidder from the open batch. The
        ' grid therefore shows the file's values, not those held in mBidders. A blank Limit, as a
        ' cleared one is saved, means no limit and is loaded as empty; AcceptChanges drops the
        ' blank text, which ImportRow would otherwise copy into the money column too.
        For Each r As DataRow In csvData.CSVDataSet.Tables(0).Rows
            For Each t As DataRow In NewTable.Rows
                If t.Item(0).ToString = r.Item(0).ToString Then

                    If r.Item(9).ToString = "" Then r.Item(9) = DBNull.Value : r.AcceptChanges()
                    Me.Bdrs.Processing.ImportRow(r)

                End If

            Next

        Next


        ' Binding and sorting run only when the grid already has designer columns, because
        ' AutoGenerateColumns is turned off and Sort needs column 0.
        If grd.ColumnCount > 0 Then

            grd.AutoGenerateColumns = False
            grd.DataSource = Me.Bdrs.Processing
            grd.Sort(grd.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
            ' The key columns are typed as Integer before the final sorts. Each Sort call replaces
            ' the one before, so the last call, on column 1, decides the order shown.
            grd.Columns(2).ValueType = GetType(Integer)
            grd.Columns(1).ValueType = GetType(Integer)

            grd.Sort(grd.Columns(2), System.ComponentModel.ListSortDirection.Ascending)
            grd.Sort(grd.Columns(1), System.ComponentModel.ListSortDirection.Ascending)

        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the grid from the file for the same bidders now shown, rather than from mBidders.
    ''' It skips the sorting that GetData does.
    ''' </summary>
    Private Sub GetData2()
        Dim csvData As New CSVData
        csvData.LoadCSV(DAL.GetInstallPath & "\qCheck.DB", True)

        Dim NewTable As New DataTable
        NewTable = csvData.CSVDataSet.Tables(0)
        NewTable.Clear()
        csvData.LoadCSV(DAL.GetInstallPath & "\qCheck.DB", True)

        ' The grid's keys are copied into NewTable first. Clearing Processing below empties the
        ' grid's data source, so the keys would be lost without this copy.
        For Each row As DataGridViewRow In grd.Rows
            Dim drv As DataRowView = row.DataBoundItem
            Dim orderRow As DataRow = drv.Row
            NewTable.ImportRow(orderRow)
        Next

        Me.Bdrs.Processing.Clear()
        For Each r As DataRow In csvData.CSVDataSet.Tables(0).Rows
            For Each t As DataRow In NewTable.Rows
                If t.Item(0).ToString = r.Item(0).ToString Then

                    If r.Item(9).ToString = "" Then r.Item(9) = DBNull.Value : r.AcceptChanges()
                    Me.Bdrs.Processing.ImportRow(r)

                End If
            Next
        Next
        grd.AutoGenerateColumns = False
        grd.DataSource = Me.Bdrs.Processing


    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Close raises FormClosing, which calls SaveChanges a second time.
        SaveChanges()
        Me.Close()
    End Sub

    Private Sub btnCreateQCheckID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateQCheckID.Click


        Me.Cursor = Cursors.WaitCursor
        ' SaveChanges runs after the IDs are created and the grid is reloaded, which writes any
        ' remaining Amount or Limit edits.
        CreateQCheckIDs()
        SaveChanges()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Stops before writing anything if any grid row's Amount exceeds a non-zero Limit. Otherwise
    ''' it writes grid edits to the file, requests a qCheck ID for each bidder whose qCheckID is not
    ''' numeric, and records each outcome in the file. It then exports the card list and reloads the
    ''' grid.
    ''' </summary>
    Private Sub CreateQCheckIDs()

        Dim j As Integer = 0
        For j = 0 To grd.Rows.Count - 1

            ' Grid cells 12 and 10 are read as Amount and Limit, while the file rows hold Limit at
            ' index 9 and Amount at index 11.
            Dim amount As Double = CType(grd.Rows(j).Cells(12).Value, Double)
            Dim limit As Double = If(grd.Rows(j).Cells(10).Value.ToString = "", 0.0, CType(grd.Rows(j).Cells(10).Value, Double))
            ' A blank limit becomes 0, which means no limit. For example, Amount 150 with Limit
            ' 100 stops here, while Amount 150 with a blank limit passes.
            If amount > limit And limit <> 0 Then

                MsgBox("Amount Greater Than Limit Amount." ,MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Amount Greater Than Limit")
                grd.CurrentCell = grd.Item(12, j)

                Exit Sub

            End If
        Next


        Dim csvData As New CSVData
        csvData.LoadCSV(DAL.GetInstallPath & "\qCheck.DB", True)

        Dim NewTable As DataTable
        NewTable = csvData.CSVDataSet.Tables(0)
        NewTable.Clear()

        Dim rows As DataGridViewRowCollection = grd.Rows
        For Each row As DataGridViewRow In rows
            Dim drv As DataRowView = row.DataBoundItem
            Dim dataRow As DataRow = drv.Row
            NewTable.ImportRow(dataRow)
        Next

        Dim BidderList = (From bid In mBidders).ToList

        For Each f In BidderList

            ' The row is laid out in the file's 32-column order. The card number column is written
            ' as the RSA encryption of the bidder's CCN under the PublicKey setting, not as the
            ' value held in the bidder row.
            Dim row() As Object = {f("DBID"), f("BidNum"), f("OrderNo"), f("FirstName"), f("LastName"), f("qCheckID"), f("CardType"), _
                f("Last4"), f("ExpDate"), f("Limit"), f("Status"), f("Amount"), f("Result"), f("CardLName"), f("CardFName"), f("StreetAddress"), f("StreetAddress2"), _
                f("City"), f("State"), f("Zipcode"), f("Country"), f("Phone"), f("Email"), f("CheckRoutingNumber"), f("AccountNumberLast4"), f("CheckNumber"), _
                New RsaEncryption().Encrypt(CStr(f("CCN")), CStr(My.Settings("PublicKey"))), f("CheckAccountNumber"), f("CheckAccountFirstName"), f("CheckAccountLastName"), f("TableHost"), f("ErrorMessage")}

            For i As Integer = 0 To NewTable.Rows.Count - 1

                If row(0).ToString = NewTable.Rows(i).Item(0).ToString Then

                    ' Only Amount and Limit come from the grid. Every other field comes from the
                    ' bidder row as loaded.
                    row(11) = NewTable.Rows(i).Item(11)
                    row(9) = NewTable.Rows(i).Item(9)

                    Dim CsvData2 As New CSVData
                    ' The file is read again for each matched bidder, so each save starts from the
                    ' file as left by the previous save in this loop.
                    CsvData2.LoadCSV(DAL.GetInstallPath & "\qCheck.DB", True)

                    For k As Integer = 0 To CsvData2.CSVDataSet.Tables(0).Rows.Count - 1
                        If CsvData2.CSVDataSet.Tables(0).Rows(k)(0) = row(0) Then

                            ' Removing the row and adding the new array moves that bidder's row to
                            ' the end of the file.
                            CsvData2.CSVDataSet.Tables(0).Rows.Remove(CsvData2.CSVDataSet.Tables(0).Rows(k))
                            CsvData2.CSVDataSet.Tables(0).Rows.Add(row)
                            CsvData2.CSVDataSet.AcceptChanges()
                            CsvData2.SaveAsCSV(DAL.GetInstallPath & "\qCheck.DB")

                        End If

                    Next

                End If

            Next
        Next

        ' Bidders that already hold a numeric qCheckID are left out, so running this again only
        ' retries the ones without an ID.
        Dim BidderActiveList = (From bid In mBidders Where Not (IsNumeric(bid("qCheckID")))).ToList

        If BidderActiveList.Count = 0 Then
            If mCommandLineMode = frmMain.CommandLineModeEnum.None Then
                MsgBox("There are no records requiring a qCheckID." , MsgBoxStyle.Information, "No Records To Process")
            End If
        Else

            Dim epn As New cEpn(txtBatchScreenClientCode.Text.Trim, txtBatchScreenPassword.Text.Trim, DAL.SettingOperations.Settings.SmsServer)
            Dim errorCnt As Integer = 0
            For Each row As DataRow In BidderActiveList
                Try

                    If Not IsNumeric(row("qCheckID")) Then
                        ' The returned text "Error" marks a failed request. Any other return is
                        ' kept as the bidder's new ID.
                        row("qCheckID") = epn.GetQcheckID(row)

                        If row("qCheckID") = "Error" Then
                            row("Result") = "Error"
                            errorCnt += 1

                        Else

                            row("Result") = "Created"
                            row("ErrorMessage") = ""

                        End If


                    Else

                        row("Result") = "Skipped"

                    End If
                    ' Keeps the form responsive between the server calls made for each bidder.
                    Application.DoEvents()

                Catch epnex As cEpn.EpnException

                    ' Bidders caught here count as failures in the summary, like the "Error"
                    ' return.
                    DAL.log(epnex.ToString)
                    row("Result") = "Error"
                    row("ErrorMessage") = epnex.Message
                    errorCnt += 1

                Catch ex As Exception

                    ' Any other failure is recorded as NetworkError. The details go only to the
                    ' log, and the row points there.
                    row("Result") = "NetworkError"
                    row("ErrorMessage") = "See Log for error details"
                    DAL.log(ex.ToString)
                    errorCnt += 1
                End Try


                ' This array is built after the outcome is set, so the file receives the new
                ' qCheckID, Result and ErrorMessage along with the grid's Amount and Limit.
                Dim row2() As Object = {row("DBID"), row("BidNum"), row("OrderNo"), row("FirstName"), row("LastName"), row("qCheckID"), row("CardType"), _
              row("Last4"), row("ExpDate"), row("Limit"), row("Status"), row("Amount"), row("Result"), row("CardLName"), row("CardFName"), row("StreetAddress"), row("StreetAddress2"), _
              row("City"), row("State"), row("Zipcode"), row("Country"), row("Phone"), row("Email"), row("CheckRoutingNumber"), row("AccountNumberLast4"), row("CheckNumber"), _
              New RsaEncryption().Encrypt(CStr(row("CCN")), CStr(My.Settings("PublicKey"))), row("CheckAccountNumber"), row("CheckAccountFirstName"), row("CheckAccountLastName"), row("TableHost"), row("ErrorMessage")}

                Dim CsvData3 As New CSVData
                CsvData3.LoadCSV(DAL.GetInstallPath & "\qCheck.DB", True)
                For i As Integer = 0 To NewTable.Rows.Count - 1

                    If row2(0).ToString = NewTable.Rows(i).Item(0).ToString Then

                        row2(11) = NewTable.Rows(i).Item(11)
                        row2(9) = NewTable.Rows(i).Item(9)

                        For m As Integer = 0 To CsvData3.CSVDataSet.Tables(0).Rows.Count - 1
                            ' The match here needs both the key in column 0 and the order number
                            ' in column 2, unlike the other write-backs, which match on column 0
                            ' alone.
                            If CsvData3.CSVDataSet.Tables(0).Rows(m)(0) = row2(0) And CsvData3.CSVDataSet.Tables(0).Rows(m)(2) = row2(2) Then

                                CsvData3.CSVDataSet.Tables(0).Rows.Remove(CsvData3.CSVDataSet.Tables(0).Rows(m))
                                CsvData3.CSVDataSet.Tables(0).Rows.Add(row2)
                                CsvData3.CSVDataSet.AcceptChanges()
                                CsvData3.SaveAsCSV(DAL.GetInstallPath & "\qCheck.DB")
                            End If
                        Next

                    End If

                Next


            Next

            If mCommandLineMode = frmMain.CommandLineModeEnum.None Then
                If errorCnt = 0 Then
                    MsgBox("The collected payment information has" & vbCrLf & _
                        "been uploaded to the server successfully.", , "Get qCheck IDs Summary")
                Else
                    ' The first sentence appears even when some uploads failed. The count that
                    ' follows tells how many failed.
                    MsgBox("The collected payment information has" & vbCrLf & _
                        "been uploaded to the server successfully." & vbCrLf & vbCrLf & _
                        "Payment Information for " & errorCnt & " bidders could not be uploaded.  Please check the Error " & _
                        "Message column", , "Get qCheck IDs Summary")
                End If
            End If
            DAL.BidderOperations.ExportCardList()
            ' Reloads mBidders and the grid so the new IDs and results are shown.
            GetData()
        End If

    End Sub


    Private Sub btnProcessPayments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcessPayments.Click
        ProcessPayments()
    End Sub

    ''' <summary>
    ''' Checks limits, writes grid edits to the file and reloads. It then charges every bidder with
    ''' a positive Amount whose Result is not SUCCESS, requesting a qCheck ID first where none is
    ''' held. Each outcome is saved to the file, and a summary of successful charges follows.
    ''' </summary>
    Private Sub ProcessPayments()

        Dim j As Integer = 0
        For j = 0 To grd.Rows.Count - 1

            ' A blank limit, like 0, means no limit.
            Dim limit As Double = If(grd.Rows(j).Cells(10).Value.ToString = "", 0.0, CType(grd.Rows(j).Cells(10).Value, Double))
            ' The first row over its non-zero limit stops the whole run before anything is written
            ' or charged, and the cursor moves to that row's Amount cell.
            If CType(grd.Rows(j).Cells(12).Value, Double) > limit And limit <> 0 Then

                MsgBox("Amount Greater Than Limit Amount." & vbCrLf & vbCrLf & "Bidder Number " _
                       & grd.Rows(j).Cells(1).Value.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Amount Greater Than Limit")
                grd.CurrentCell = grd.Item(12, j)

                Exit Sub
            End If

        Next

        ' Only successful charges add to counter and total. errorCnt counts non-numeric charge
        ' replies.
        Dim errorCnt As Integer = 0
        Dim counter As Integer = 0
        Dim total As Double = 0
        Try

            counter = 0

            Dim csvData As New CSVData
            csvData.LoadCSV(DAL.GetInstallPath & "\qCheck.DB", True)

            Dim NewTable As DataTable
            NewTable = csvData.CSVDataSet.Tables(0)
            NewTable.Clear()

            Dim rows As DataGridViewRowCollection = grd.Rows
            For Each row As DataGridViewRow In rows
                Dim drv As DataRowView = row.DataBoundItem
                Dim dataRow As DataRow = drv.Row
                NewTable.ImportRow(dataRow)
            Next
            Dim BidderList = (From bid In mBidders).ToList

            For Each f In BidderList
                Dim row() As Object = {f("DBID"), f("BidNum"), f("OrderNo"), f("FirstName"), f("LastName"), f("qCheckID"), f("CardType"), _
                    f("Last4"), f("ExpDate"), If(InStr(f("Limit").ToString, ".", CompareMethod.Text) = 0, f("Limit") & ".00", f("Limit")), f("Status"), If(InStr(f("Amount").ToString, ".", CompareMethod.Text) = 0, f("Amount") & ".00", f("Amount")), f("Result"), f("CardLName"), f("CardFName"), f("StreetAddress"), f("StreetAddress2"), _
                    f("City"), f("State"), f("Zipcode"), f("Country"), f("Phone"), f("Email"), f("CheckRoutingNumber"), f("AccountNumberLast4"), f("CheckNumber"), _
                    New RsaEncryption().Encrypt(CStr(f("CCN")), CStr(My.Settings("PublicKey"))), f("CheckAccountNumber"), f("CheckAccountFirstName"), f("CheckAccountLastName"), f("TableHost"), f("ErrorMessage")}

                For i As Integer = 0 To NewTable.Rows.Count - 1

                    If row(0).ToString = NewTable.Rows(i).Item(0).ToString Then

                        row(11) = NewTable.Rows(i).Item(11)
                        row(9) = NewTable.Rows(i).Item(9)

                        Dim CsvData2 As New CSVData
                        CsvData2.LoadCSV(DAL.GetInstallPath & "\qCheck.DB", True)

                        For k As Integer = 0 To CsvData2.CSVDataSet.Tables(0).Rows.Count - 1
                            If CsvData2.CSVDataSet.Tables(0).Rows(k)(0) = row(0) Then

                                CsvData2.CSVDataSet.Tables(0).Rows.Remove(CsvData2.CSVDataSet.Tables(0).Rows(k))
                                CsvData2.CSVDataSet.Tables(0).Rows.Add(row)
                                CsvData2.CSVDataSet.AcceptChanges()
                                CsvData2.SaveAsCSV(DAL.GetInstallPath & "\qCheck.DB")

                            End If

                        Next

                    End If

                Next
            Next

            ' Reloads mBidders and the grid after the edits are written, so the charge list below
            ' is chosen from freshly read bidders.
            Me.GetData()

            Cursor.Current = Cursors.WaitCursor

            ' Result is compared in upper case, so "Success" is also excluded. Bidders already
            ' charged are never charged again, and zero amounts are skipped.
            Dim BidderActiveList = (From bid In mBidders Where bid("Amount") > 0 And bid("Result").ToUpper <> "SUCCESS").ToList
            If BidderActiveList.Count = 0 Then
                If mCommandLineMode = frmMain.CommandLineModeEnum.None Then
                    MsgBox("There are no records to be charged.", MsgBoxStyle.Information, "No Records To Process")
                End If
                Exit Try
            End If

            Dim epn As New cEpn(txtBatchScreenClientCode.Text.Trim, txtBatchScreenPassword.Text.Trim, DAL.SettingOperations.Settings.SmsServer)
            For Each row As DataRow In BidderActiveList
              
                ' Only EpnException is caught per bidder. Any other exception leaves the loop for
                ' the outer Catch, so later bidders in the list are not charged in that run.
                Try

                    If (row("qCheckID")).Length = 0 Then
                        row("qCheckID") = epn.GetQcheckID(row)
                    End If

                    ' A numeric reply is the transaction id. For example, "123456" marks the row
                    ' SUCCESS, stores "Trans Id =123456" and adds the row's Amount to the total.
                    ' Any other reply is stored as the error message.
                    Dim errorMsg As String = epn.ChargeBidderByQcheckID(row("qCheckID"), row("Amount"))
                    If Not IsNumeric(errorMsg) Then

                        errorCnt += 1

                        row("Result") = "Error"
                        row("ErrorMessage") = errorMsg
                    Else

                        row("Result") = "SUCCESS"
                        row("ErrorMessage") = "Trans Id =" & errorMsg
                        total += row("Amount")
                        counter += 1

                    End If
                Catch epn_ex As cEpn.EpnException
                    ' A declined bidder keeps a Result other than SUCCESS, so it stays in the
                    ' charge list for the next run.
                    row("Result") = "DECLINED"
                    row("ErrorMessage") = epn_ex.Message

                End Try


                Dim row2() As Object = {row("DBID"), row("BidNum"), row("OrderNo"), row("FirstName"), row("LastName"), row("qCheckID"), row("CardType"), _
              row("Last4"), row("ExpDate"), If(InStr(row("Limit").ToString, ".", CompareMethod.Text) = 0, row("Limit") & ".00", row("Limit")), row("Status"), If(InStr(row("Amount").ToString, ".", CompareMethod.Text) = 0, row("Amount") & ".00", row("Amount")), row("Result"), row("CardLName"), row("CardFName"), row("StreetAddress"), row("StreetAddress2"), _
              row("City"), row("State"), row("Zipcode"), row("Country"), row("Phone"), row("Email"), row("CheckRoutingNumber"), row("AccountNumberLast4"), row("CheckNumber"), _
              New RsaEncryption().Encrypt(CStr(row("CCN")), CStr(My.Settings("PublicKey"))), row("CheckAccountNumber"), row("CheckAccountFirstName"), row("CheckAccountLastName"), row("TableHost"), row("ErrorMessage")}

                Dim CsvData3 As New CSVData
                CsvData3.LoadCSV(DAL.GetInstallPath & "\qCheck.DB", True)
                For i As Integer = 0 To NewTable.Rows.Count - 1

                    If row2(0).ToString = NewTable.Rows(i).Item(0).ToString Then

                        row2(11) = NewTable.Rows(i).Item(11)
                        row2(9) = NewTable.Rows(i).Item(9)

                        Dim CsvData2 As New CSVData
                        CsvData2.LoadCSV(DAL.GetInstallPath & "\qCheck.DB", True)

                        For k As Integer = 0 To CsvData2.CSVDataSet.Tables(0).Rows.Count - 1
                            ' The file row is replaced by matching column 0 alone.
                            If CsvData2.CSVDataSet.Tables(0).Rows(k)(0) = row2(0) Then

                                CsvData2.CSVDataSet.Tables(0).Rows.Remove(CsvData2.CSVDataSet.Tables(0).Rows(k))
                                CsvData2.CSVDataSet.Tables(0).Rows.Add(row2)
                                CsvData2.CSVDataSet.AcceptChanges()
                                CsvData2.SaveAsCSV(DAL.GetInstallPath & "\qCheck.DB")

                            End If

                        Next

                    End If

                Next


            Next
            ' This notice depends only on non-numeric returns; declined rows do not raise it. A
            ' command-line run shows no boxes.
            If errorCnt <> 0 And mCommandLineMode = frmMain.CommandLineModeEnum.None Then
                    MsgBox("qCheck was unable to process your charges." & vbCrLf & "Please contact RALBETO at 800-555-0100 to ensure" & vbCrLf & _
                                    "that your account is enabled." & vbCrLf & vbCrLf & "Once confirmed, please try again." , , "ACH Account may not be set up.")
          
                End If

        Catch ex As Exception
            ' An unexpected error is logged and shown, and no further bidders are charged in this
            ' run.
            DAL.log(ex.ToString)
            MsgBox(ex.Message)
        Finally
                ' Finally runs on every exit, including Exit Try and caught errors, so the summary
                ' box always appears, except in command-line mode, which runs unattended.
                Cursor.Current = Cursors.Default
                DAL.BidderOperations.ExportCardList()
                ' Rebuilds the grid from the file for the bidders it was showing, so the saved
                ' results appear.
                GetData2()
            Dim wasWere As String

            ' The singular form is used only when exactly one charge succeeded. For example, 0
            ' gives "0 transactions were" and 1 gives "1 transaction was".
            wasWere = If(counter > 1 Or counter = 0, "transactions were", "transaction was")

            If mCommandLineMode = frmMain.CommandLineModeEnum.None Then
                ' The total uses the Double's default text, so 25.5 is shown as $25.5.
                MessageBox.Show(counter & " " & wasWere & " Successfully charged." & vbCrLf & vbCrLf & _
                                "Total Charges Processed: $" & total, _
                            "Process Charges Complete", MessageBoxButtons.OK)
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Writes the grid's Amount and Limit back to the file for bidders whose values changed,
    ''' exports the card list and stores the screen credentials. It runs on Exit, on closing and
    ''' after creating qCheck IDs.
    ''' </summary>
    Private Sub SaveChanges()

        Dim csvData As New CSVData
        csvData.LoadCSV(DAL.GetInstallPath & "\qCheck.DB", True)

        Dim NewTable As DataTable
        NewTable = csvData.CSVDataSet.Tables(0)
        NewTable.Clear()

        Dim rows As DataGridViewRowCollection = grd.Rows
        For Each row As DataGridViewRow In rows
            Dim drv As DataRowView = row.DataBoundItem
            Dim dataRow As DataRow = drv.Row
            NewTable.ImportRow(dataRow)
        Next
        ' The comparison below is against mBidders as last loaded. A bidder's row is rewritten
        ' only when its grid values differ from those loaded values.
        Dim BidderList = (From bid In mBidders).ToList

        For Each f In BidderList
            Dim row() As Object = {f("DBID"), f("BidNum"), f("OrderNo"), f("FirstName"), f("LastName"), f("qCheckID"), f("CardType"), _
                f("Last4"), f("ExpDate"), f("Limit"), f("Status"), f("Amount"), f("Result"), f("CardLName"), f("CardFName"), f("StreetAddress"), f("StreetAddress2"), _
                f("City"), f("State"), f("Zipcode"), f("Country"), f("Phone"), f("Email"), f("CheckRoutingNumber"), f("AccountNumberLast4"), f("CheckNumber"), _
                New RsaEncryption().Encrypt(CStr(f("CCN")), CStr(My.Settings("PublicKey"))), f("CheckAccountNumber"), f("CheckAccountFirstName"), f("CheckAccountLastName"), f("TableHost"), f("ErrorMessage")}

            For i As Integer = 0 To NewTable.Rows.Count - 1

                ' Only rows whose Amount (compared as Decimal) or Limit differs from the loaded
                ' bidder row are written, with both values from the grid.
                If (CType(row(11), Decimal) <> CType(NewTable.Rows(i).Item(11), Decimal) Or row(9).ToString <> NewTable.Rows(i).Item(9).ToString) And row(0).ToString = NewTable.Rows(i).Item(0).ToString Then

                    row(11) = NewTable.Rows(i).Item(11)
                    row(9) = NewTable.Rows(i).Item(9)

                    Dim CsvData2 As New CSVData
                    CsvData2.LoadCSV(DAL.GetInstallPath & "\qCheck.DB", True)

                    For k As Integer = 0 To CsvData2.CSVDataSet.Tables(0).Rows.Count - 1
                        If CsvData2.CSVDataSet.Tables(0).Rows(k)(0) = row(0) Then

                            CsvData2.CSVDataSet.Tables(0).Rows.Remove(CsvData2.CSVDataSet.Tables(0).Rows(k))
                            CsvData2.CSVDataSet.Tables(0).Rows.Add(row)
                            CsvData2.CSVDataSet.AcceptChanges()
                            CsvData2.SaveAsCSV(DAL.GetInstallPath & "\qCheck.DB")

                        End If

                    Next

                End If

            Next

        Next
        ' The card list is exported even when no rows were rewritten.
        DAL.BidderOperations.ExportCardList()

        SaveClientCodeAndPasswordToIniFile(txtBatchScreenClientCode.Text.Trim, txtBatchScreenPassword.Text.Trim)

    End Sub


    ''' <summary>
    ''' Only CommandLineMode is kept. Shown reads it after Load has filled the grid.
    ''' </summary>
    Public Sub New(Optional ByVal CommandLineMode As frmMain.CommandLineModeEnum = frmMain.CommandLineModeEnum.None, Optional ByVal ClientCode As String = "", Optional ByVal Password As String = "")

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mCommandLineMode = CommandLineMode

    End Sub

    Private Sub btnFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFirstItem.Click

        If grd.RowCount = 0 Then Exit Sub
        grd.Rows(0).Selected = True

    End Sub

    Private Sub btnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLast.Click

        If grd.RowCount = 0 Then Exit Sub
        grd.Rows(grd.RowCount - 1).Selected = True

    End Sub

    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        If grd.RowCount = 0 Then Exit Sub
        Try
            ' Full-row selection makes SelectedRows hold the current row, which the index step
            ' below reads.
            grd.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            ' Moving up from the first row gives index -1, and with nothing selected
            ' SelectedRows(0) is missing. Both throw, and the Catch then selects row 0.
            Dim rowIndex As Integer = grd.SelectedRows(0).Index - 1
            grd.Rows(rowIndex).Selected = True
        Catch ex As Exception
            grd.Rows(0).Selected = True
        End Try

    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If grd.RowCount = 0 Then Exit Sub
        Try
            grd.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            ' Moving down from the last row gives an index equal to the row count, which throws.
            ' The Catch then selects row 0, so Next wraps to the first row.
            Dim rowIndex As Integer = grd.SelectedRows(0).Index + 1
            grd.Rows(rowIndex).Selected = True
        Catch ex As Exception
            grd.Rows(0).Selected = True
        End Try

    End Sub

    ''' <summary>
    ''' Raised when the grid cannot store or format a cell value. For the Limit column, a value that
    ''' does not parse as a non-negative number is cleared to DBNull, which the rest of the form
    ''' treats as no limit.
    ''' </summary>
    Private Sub grd_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles grd.DataError

        Dim headerText As String = grd.Columns(e.ColumnIndex).HeaderText

        If headerText.Equals("Limit") Then
            Dim limit As Double
            If grd.Rows(e.RowIndex).IsNewRow Then Exit Sub
            Dim i As Integer
            If (Double.TryParse(grd.Item(e.ColumnIndex, e.RowIndex).Value.ToString, limit)) AndAlso limit >= 0 Then
                i = 0
            Else
                i = 1
            End If
            If i <> 0 Then
                grd.Item(e.ColumnIndex, e.RowIndex).Value = DBNull.Value
                grd.Refresh()
            End If
        End If

    End Sub

    Private Sub grd_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles grd.CellValidating

        ' The row's error text is cleared first, so the Amount check below is the only thing that
        ' sets it again.
        grd.Rows(e.RowIndex).ErrorText = ""

        Dim headerText As String = grd.Columns(e.ColumnIndex).HeaderText

        If headerText.Equals("Limit") Then
            Dim limit As Double
            If grd.Rows(e.RowIndex).IsNewRow Then Exit Sub
            ' A leading "$" is stripped before parsing, so "$40" is accepted as 40.
            Dim s As String = e.FormattedValue.ToString().Replace("$", "")
            Dim i As Integer
            If (Double.TryParse(s, limit)) AndAlso limit >= 0 Then
                i = 0
            Else
                i = 1
            End If
            ' An invalid or negative limit is blanked rather than blocking the edit, and
            ' RefreshEdit shows the blank in the open editor.
            If i <> 0 Then
                grd.Item(e.ColumnIndex, e.RowIndex).Value = DBNull.Value
                grd.RefreshEdit()
            End If

        End If

        If headerText.Equals("Amount") Then
            Dim Amount As Double

            Dim s As String = e.FormattedValue.ToString().Replace("$", "")

            Dim i As Integer
            If (Double.TryParse(s, Amount)) AndAlso Amount >= 0 Then
                i = 0
            Else
                i = 1
            End If
            ' An invalid or negative Amount, such as "-5" or "abc", cancels validation and keeps
            ' the user in the cell with the row error shown. In contrast, "$12.50" is accepted as
            ' 12.50.
            If i <> 0 Then

                e.Cancel = True
                grd.Rows(e.RowIndex).ErrorText = "The value must be a non-negative number"
            End If
        End If

    End Sub

    Private Sub frmBatchProcessing_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Command-line modes run here and not in Load, so the form has been loaded and shown with
        ' its grid and credentials before the action runs. It closes by itself afterwards.
        If mCommandLineMode = frmMain.CommandLineModeEnum.GetAllQcheckID Then
            CreateQCheckIDs()
            Me.Close()
        ElseIf mCommandLineMode = frmMain.CommandLineModeEnum.ProcessCharges Then
            ProcessPayments()
            Me.Close()
        End If

    End Sub

    Private Sub grd_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grd.CellContentClick

    End Sub

    Private Sub pnlHeader_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlHeader.Paint

    End Sub
End Class
