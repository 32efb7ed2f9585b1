Imports qCheck

''' <summary>Storing cards in the gateway's vault and charging them.</summary>
Public Class GatewayTests

    ''' <summary>
    ''' xUnit builds a new instance of the test class for each test, so StartGateway runs before
    ''' every test here.
    ''' </summary>
    Public Sub New()
        StartGateway()
    End Sub

    ''' <summary>
    ''' Single throws unless exactly one stored bidder has this bid number, so it fails on a bid
    ''' number that has two payment sources.
    ''' </summary>
    Private Shared Function Row(ByVal bidNo As String) As DataRow
        Return Bidders().Single(Function(b) b("BidNum").ToString() = bidNo)
    End Function

    ''' <summary>
    ''' Writes Amount and Limit onto the stored row and saves it through UpdateCSV. Limit defaults
    ''' to "0", so a call that gives no limit also overwrites any limit set earlier.
    ''' </summary>
    Private Shared Sub SetAmount(ByVal bidNo As String, ByVal amount As String, Optional ByVal limit As String = "0")
        Dim bidder = Row(bidNo)
        bidder("Amount") = amount
        bidder("Limit") = limit
        ' VB needs Call to invoke a method on a New expression used as a statement.
        Call New CSVData().UpdateCSV(bidder)
    End Sub

    ''' <summary>
    ''' Stores two payments in cash register mode with the gateway settings. The same card is
    ''' accepted for 25 and declined for 900, so only the amount differs. The stored rows must then
    ''' hold one SUCCESS with a numeric qCheckID and one DECLINED whose ErrorMessage is
    ''' "200-DECLINE".
    ''' </summary>
    <Fact>
    Public Sub ChargeAtOnceInCashRegisterLiveMode()
        Fresh(3, GatewaySettings)
        Using main = StartMain()
            ' Each tuple pairs an amount with the exact first box text expected, including the
            ' trailing space of the decline text. The card fields are set again on each pass
            ' rather than assumed to survive the first store.
            For Each payment In {(25D, "Payment Has Been Processed Successfully"), (900D, "Payment Has Been Declined ")}
                main.txtAmCCN.Text = "4111111111111111"
                main.cboAmCcnExpMonth.Text = "12"
                main.cboAmCcnExpYear.Text = "30"
                main.txtAmCardLastName.Text = "DOE"
                main.numAmAmount.Value = payment.Item1
                ' First keeps only the first box the click showed; any later boxes are ignored.
                Assert.Equal(payment.Item2, Dialogs.Answer(Sub() main.btnAmStorePaymentInfo.PerformClick()).First())
            Next
        End Using
        Dim paid = Bidders().Single(Function(b) b("Result").ToString() = "SUCCESS")
        Assert.True(IsNumeric(paid("qCheckID")))
        Dim declined = Bidders().Single(Function(b) b("Result").ToString() = "DECLINED")
        Assert.Equal("200-DECLINE", declined("ErrorMessage"))
    End Sub

    ''' <summary>
    ''' Creates vault ids for a batch and then charges one row. Of the two cards, only the second
    ''' one is expected to be refused by the vault.
    ''' </summary>
    <Fact>
    Public Sub BatchScreenCreatesIdsAndCharges()
        Fresh(1, GatewaySettings)
        Using main = StartMain()
            Register(main, "101", "4111111111111111", "12", "30")
            Register(main, "102", "4111111111111112", "01", "29")
        End Using
        ' Bidder 103 gets a qCheckID written straight into its row and no card, so it is the third
        ' row of the batch grid. Its CCN must still be empty at the end.
        AddBidder("103", "1", "LEE")
        Dim noCard = Row("103")
        noCard("qCheckID") = "900001"
        Call New CSVData().UpdateCSV(noCard)
        Dim said As List(Of String)
        Using batch As New frmBatchProcessing(frmMain.CommandLineModeEnum.None, "", "")
            batch.Show()
            Assert.Equal(3, batch.grd.Rows.Count)
            said = Dialogs.Answer(Sub() batch.btnCreateQCheckID.PerformClick())
            ' Contains allows other text around the count, and Single requires exactly one box
            ' from the click. Only bidder 102 failed.
            Assert.Contains("Payment Information for 1 bidders could not be uploaded.", said.Single())
            Assert.Equal({"Created", "Error"}, {Row("101")("Result"), Row("102")("Result")})

            ' Cells(1) holds the bid number. Column 12 takes the charge amount, so the $40 total
            ' in the expected box comes from this edit on bidder 101's row.
            batch.grd.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(1).Value.ToString() = "101").Cells(12).Value = 40D
            said = Dialogs.Answer(Sub() batch.btnProcessPayments.PerformClick())
            ' Last is used because other boxes may show before the summary.
            Assert.Equal("1 transaction was Successfully charged." & vbCrLf & vbCrLf & "Total Charges Processed: $40", said.Last())
        End Using
        Assert.Equal("SUCCESS", Row("101")("Result"))
        Assert.StartsWith("Trans Id =", Row("101")("ErrorMessage").ToString())
        ' The card number is stored encrypted and must decrypt back to the number typed, using the
        ' private key from settings.
        Assert.Equal("4111111111111111", New RsaEncryption().Decrypt(Row("101")("CCN"), Global.qCheck.My.Settings.PrivateKey))
        Assert.Equal("", Row("103")("CCN"))
    End Sub

    ''' <summary>
    ''' An amount of 40 against a limit of 20 must stop both charging and id creation. After that, a
    ''' Limit edited in the grid must be saved on Exit, and a blank Limit must let the charge
    ''' through.
    ''' </summary>
    <Fact>
    Public Sub AmountsAboveTheLimitStopTheBatch()
        Fresh(1, GatewaySettings)
        Using main = StartMain()
            Register(main, "101", "4111111111111111", "12", "30")
        End Using
        SetAmount("101", "40", "20")
        Using batch As New frmBatchProcessing(frmMain.CommandLineModeEnum.None, "", "")
            batch.Show()
            ' The charge refusal names the bidder, while the id creation refusal does not. Each
            ' click shows exactly one box.
            Assert.Equal("Amount Greater Than Limit Amount." & vbCrLf & vbCrLf & "Bidder Number 101", Dialogs.Answer(Sub() batch.btnProcessPayments.PerformClick()).Single())
            Assert.Equal("Amount Greater Than Limit Amount.", Dialogs.Answer(Sub() batch.btnCreateQCheckID.PerformClick()).Single())
        End Using
        ' Neither refused step may write a qCheckID or a Result.
        Assert.Equal({"", ""}, {Row("101")("qCheckID"), Row("101")("Result")})

        ' A Limit edit alone is written on Exit.
        Using batch As New frmBatchProcessing(frmMain.CommandLineModeEnum.None, "", "")
            batch.Show()
            ' Cells(10) is the Limit column. DataRowView.EndEdit commits the pending edit into the
            ' bound DataRow. Without it the change would stay uncommitted and Exit would have
            ' nothing to write.
            batch.grd.Rows(0).Cells(10).Value = 50D
            CType(batch.grd.Rows(0).DataBoundItem, DataRowView).EndEdit()
            batch.btnExit.PerformClick()
        End Using
        Assert.Equal("50", Row("101")("Limit"))

        ' A blank Limit in the grid means no limit.
        Using batch As New frmBatchProcessing(frmMain.CommandLineModeEnum.None, "", "")
            batch.Show()
            ' DBNull clears the limit. The amount of 40 set earlier is then charged even though
            ' the stored limit was 20 before this edit.
            batch.grd.Rows(0).Cells(10).Value = DBNull.Value
            CType(batch.grd.Rows(0).DataBoundItem, DataRowView).EndEdit()
            Assert.StartsWith("1 transaction was Successfully charged.", Dialogs.Answer(Sub() batch.btnProcessPayments.PerformClick()).Last())
        End Using
    End Sub

    ''' <summary>
    ''' Gets one vault id from the main window's qCheckID panel. It then runs the exe with
    ''' CMD=GET-ALL-QID in its own process to get the rest, and charges everyone in ProcessCharges
    ''' mode without any box.
    ''' </summary>
    <Fact>
    Public Sub CommandLineGetsIdsAndChargesUnattended()
        Fresh(1, GatewaySettings)
        Using main = StartMain()
            ' Button.PerformClick only raises Click when the button can be selected, so its panel
            ' must be visible and in front.
            main.pnlqCheckIdMode.Visible = True
            main.pnlqCheckIdMode.BringToFront()
            main.txtIdBidNo.Text = "201"
            main.txtIdFirstName.Text = "ANN"
            main.txtIdLastName.Text = "LEE"
            main.txtIdClientCode.Text = "demo"
            main.txtIdPassword.Text = "secret"
            main.txtIdCCN.Text = "4111111111111111"
            main.cboIdCcnExpMonth.Text = "12"
            main.cboIdCcnExpYear.Text = "30"
            main.txtIdCardLastName.Text = "LEE"
            Assert.StartsWith("qCheckID Created Successfully.", Dialogs.Answer(Sub() main.btnIdGetqCheckID.PerformClick()).Single())
        End Using
        ' The id created here is numeric and the card is stored encrypted. As 188 shows, this path
        ' leaves Result empty.
        Assert.True(IsNumeric(Row("201")("qCheckID")))
        Assert.Equal("4111111111111111", New RsaEncryption().Decrypt(Row("201")("CCN"), Global.qCheck.My.Settings.PrivateKey))

        Using main = StartMain()
            ' Bidder 202 is registered without an id, so the command line run has one to fetch.
            Register(main, "202", "5555555555554444", "11", "29")
        End Using
        ' Run as its callers run it: the exe in a folder of its own, with its own TMPDIR.
        Dim runDir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
        For Each f In Directory.GetFiles(InstallPath)
            File.Copy(f, Path.Combine(runDir, Path.GetFileName(f)))
        Next
        ' The exe path is quoted so a space in the temp path survives. UseShellExecute must be
        ' False for the EnvironmentVariables set below to apply.
        Dim start As New Diagnostics.ProcessStartInfo("mono", """" & Path.Combine(runDir, "qCheck.exe") & """ CMD=GET-ALL-QID U=demo P=secret") With {.UseShellExecute = False}
        ' Mono takes the temp path from TMPDIR, which points the child's temp folder at runDir.
        start.EnvironmentVariables("TMPDIR") = runDir
        Using run = Diagnostics.Process.Start(start)
            ' WaitForExit returns False after 60 seconds, so a hung run fails the test instead of
            ' blocking it.
            Assert.True(run.WaitForExit(60000))
            Assert.Equal(0, run.ExitCode)
        End Using
        ' The database in runDir is the copy the child changed. Copying it back with overwrite
        ' lets Row read its results.
        File.Copy(Path.Combine(runDir, "qCheck.DB"), InstallPath & "qCheck.DB", True)
        Directory.Delete(runDir, True)
        ' The command line run marks 202 "Created" and leaves 201's empty Result alone.
        Assert.Equal({"Created", ""}, {Row("202")("Result"), Row("201")("Result")})
        Assert.True(IsNumeric(Row("202")("qCheckID")))

        ' Neither call gives a limit, so both rows get Limit "0".
        SetAmount("201", "15")
        SetAmount("202", "30")
        ' The unattended run shows no box.
        Assert.Empty(Dialogs.Answer(Sub() Call New frmBatchProcessing(frmMain.CommandLineModeEnum.ProcessCharges).Show()))
        ' Both bidders must be charged although the ProcessCharges run above showed no box.
        Assert.Equal({"SUCCESS", "SUCCESS"}, {Row("201")("Result"), Row("202")("Result")})
    End Sub

    ''' <summary>
    ''' Calls the gateway class directly: it reads responses, maps error texts, gets a vault id, and
    ''' charges with a culture-independent amount. Network failures and HTTP 500 replies must both
    ''' give "Error" and the same network-failure box.
    ''' </summary>
    <Fact>
    Public Sub GatewayAnswersAreReadAsTheyCome()
        Dim epn As New cEpn("demo", "secret", "http://127.0.0.1:8401/")
        ' Responses are split into key=value pairs. "response=1" counts as success and
        ' "response=2" does not.
        Assert.True(epn.IsSuccessful("response=1&response_code=100&transactionid=7".Split("&"c)))
        Assert.False(epn.IsSuccessful("response=2&response_code=200".Split("&"c)))
        Assert.Equal("7", epn.GetTransactionCode("response=1&response_code=100&transactionid=7".Split("&"c)))
        ' Gateway errors come back as the response code and text joined by "-". Both a bad vault
        ' id and bad credentials follow this format.
        Assert.Equal("300-Invalid Customer Vault Id", epn.ChargeBidderByQcheckID("999", 10))
        Assert.Equal("300-Authentication Failed", New cEpn("demo", "wrong", "http://127.0.0.1:8401/").ChargeBidderByQcheckID("999", 10))

        Fresh(1)
        Dim bidder = DAL.BidderOperations.NewBidder()
        bidder("ExpDate") = "12/30"
        bidder("CCN") = "4111111111111112"
        ' This card number is expected to be refused and return "Error". The same bidder with the
        ' other card gets a numeric id, even with a DBNull StreetAddress2.
        Assert.Equal("Error", epn.GetQcheckID(bidder))
        bidder("CCN") = "4111111111111111"
        bidder("StreetAddress2") = DBNull.Value
        Dim vaultId As String = epn.GetQcheckID(bidder)
        Assert.True(IsNumeric(vaultId))

        ' The amount goes out with a "." whatever the culture: 450,5 would be read as 4505.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' de-DE uses "," as its decimal separator, which is what makes 450.5 a real test of the
        ' format.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Assert.True(IsNumeric(epn.ChargeBidderByQcheckID(vaultId, 450.5)))
        Finally
            ' The culture is restored in Finally so later code on this thread keeps its culture
            ' even if the assert fails.
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try

        ' The charge runs outside Dialogs.Answer, so the test relies on a failed charge returning
        ' "Error" without any modal box. The id request on the next line is wrapped because it
        ' shows one.
        Assert.Equal("Error", New cEpn("demo", "secret", "http://127.0.0.1:8409/").ChargeBidderByQcheckID("1", 10))
        Dim said = Dialogs.Answer(Sub() Assert.Equal("Error", New cEpn("demo", "secret", "http://127.0.0.1:8409/").GetQcheckID(bidder)))
        ' A server that answers with an error status is a network failure too.
        Dim failing As New Net.HttpListener()
        ' The listener answers a single request with status 500 and closes it. GetQcheckID must
        ' treat that the same as the refused connection above.
        failing.Prefixes.Add("http://127.0.0.1:8402/")
        failing.Start()
        Threading.Tasks.Task.Run(Sub()
                                     Dim context = failing.GetContext()
                                     context.Response.StatusCode = 500
                                     context.Response.Close()
                                 End Sub)
        ' AddRange joins the second failure's boxes to the first, so said holds both texts in
        ' order.
        said.AddRange(Dialogs.Answer(Sub() Assert.Equal("Error", New cEpn("demo", "secret", "http://127.0.0.1:8402/").GetQcheckID(bidder))))
        failing.Stop()
        ' Two identical network-failure boxes are expected: one from the refused connection and
        ' one from the 500 reply.
        Assert.Equal(Enumerable.Repeat("A network failure occoured with trying to process your request. Please check your internet connection and try again.", 2), said)
    End Sub

End Class
