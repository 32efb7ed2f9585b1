Imports qCheck

''' <summary>Setup and its tools.</summary>
Public Class SetupTests

    ''' <summary>
    ''' Reads the whole qCheck.ini from the install path as one string.
    ''' </summary>
    Private Shared Function Ini() As String
        Return File.ReadAllText(InstallPath & "qCheck.ini")
    End Function

    ''' <summary>One line of a bidder import file: 26 columns, as ExportBidders writes them.</summary>
    Private Shared Function ImportLine(ByVal bidNo As String, ByVal lastName As String, ByVal status As String, ByVal qCheckID As String) As String
        ' Index 4 is the qCheckID and index 9 is the status. Every other field is fixed, and the
        ' last name is repeated as the card last name.
        Return String.Join(",", {bidNo, "1", "ANN", lastName, qCheckID, "VISA", "1111", "12/30", "0", status, "0", "", lastName, "ANN", "1 MAIN ST", "", "TOWN", "NY", "10001", "USA", "", "", "", "", "", ""})
    End Function

    ''' <summary>
    ''' Overwrites import.csv with the header line followed by the given lines and returns the
    ''' file's path.
    ''' </summary>
    Private Shared Function WriteImport(ParamArray lines() As String) As String
        Dim file As String = InstallPath & "import.csv"
        IO.File.WriteAllLines(file, {"BidNum,BidNum2,FirstName,LastName,QCheckID,CardType,Last4,ExpDate,Limit,Status,Amount,Result,CardLname,CardFname,StreetAddress,StreetAddress2,City,State,Zipcode,Country,Phone,Email,RouteNumber,AccountNumber,CheckNumber,TableSponsor"}.Concat(lines))
        Return file
    End Function

    <Fact>
    Public Sub SetupAsksForItsPasswordAndSavesTheSettings()
        ' Setup is guarded by password "abc". A wrong try, a mismatched new password and then a
        ' matching save must give exactly two boxes, write five lines to the ini and show the cash
        ' register panel.
        Fresh(1, "SetupPw=abc")
        ' The default instance from My.Forms is used. Setting it to Nothing in Finally disposes
        ' it, so later tests get a new one.
        Dim main = Global.qCheck.My.MyProject.Forms.frmMain
        Try
            main.Show()
            ' DoEvents lets the shown window finish loading before Setup is pressed.
            Application.DoEvents()
            Dim said = Dialogs.Answer(Sub() main.btnSetup.PerformClick(),
                Function(f)
                    If TypeOf f Is frmPassword Then
                        Dim pw = CType(f, frmPassword)
                        f.BeginInvoke(Sub()
                                          pw.txtPassword.Text = "wrong"
                                          pw.btnOk.PerformClick()
                                          pw.txtPassword.Text = "abc"
                                          pw.btnOk.PerformClick()
                                      End Sub)
                        Return True
                    End If
                    Dim setup = CType(f, frmSetup)
                    f.BeginInvoke(Sub()
                                      Assert.Equal("VISA", setup.clbPaymentSources.Items(0))
                                      ' Unchecking item 2 is what removes AMEX from the saved
                                      ' ACCEPTED list at 666.
                                      setup.clbPaymentSources.SetItemChecked(2, False)
                                      setup.rbCashRegisterMode.Checked = True
                                      setup.txtSmsClientCode.Text = "code1"
                                      setup.txtProxyPort.Text = "8080"
                                      setup.txtNewPassword.Text = "n1"
                                      setup.txtNewPwConfirm.Text = "n2"
                                      ' The first save fails on "n1" versus "n2". The second save,
                                      ' with matching passwords, goes through.
                                      setup.btnSave.PerformClick()
                                      setup.txtNewPwConfirm.Text = "n1"
                                      setup.btnSave.PerformClick()
                                  End Sub)
                    Return True
                End Function)
            Assert.Equal({"Incorrect Password", "New Password Does Not Match Confirm Password"}, said)
            Assert.True(main.pnlqCheckAnytime.Visible)
        Finally
            Global.qCheck.My.MyProject.Forms.frmMain = Nothing
        End Try
        ' Each line must end with a line feed, which proves the value is written whole and nothing
        ' follows it on the line.
        For Each line In {"ACCEPTED=VISA/MC/DINERS/DSC/ACH", "qCheckMode=2", "SmsClientCode=code1", "ProxyPort=8080", "SetupPw=n1"}
            Assert.Contains(line & vbLf, Ini())
        Next
    End Sub

    <Fact>
    Public Sub IniDefaultsApplyButtonAndAcceptedCards()
        Fresh(1, "SetupPw=abc")
        With DAL.SettingOperations.Settings
            ' These defaults are read from an ini that holds only SetupPw.
            Assert.Equal({"VISA/MC/AMEX/DINERS/DSC/ACH", "https://secure.networkmerchants.com/api/transact.php", "1"}, {.ACCEPTED, .SmsServer, CStr(.qCheckMode)})
            Assert.Equal(Drawing.Color.DodgerBlue.ToArgb(), .BackgroundColor.ToArgb())
            Assert.True(.AutomaticallyImportBidders)
        End With
        Assert.True(DAL.CardOperations.CreditCardAccepted("AMEX"))

        Using setup As New frmSetup()
            setup.Show()
            setup.clbPaymentSources.SetItemChecked(2, False)
            setup.txtSmsPw.Text = "pw2=x"
            ' After Button1 the window stays open, and the ini already holds the new ACCEPTED
            ' list, a SmsPw with "=" kept whole and an empty SetupPw.
            setup.Button1.PerformClick()
            Assert.True(setup.Visible)
        End Using
        Assert.Contains("ACCEPTED=VISA/MC/DINERS/DSC/ACH" & vbLf & "[System]", Ini())
        Assert.Contains("SmsPw=pw2=x", Ini())
        Assert.Contains("SetupPw=" & vbLf, Ini())
        ' Removing AMEX takes effect at once, before any reload.
        Assert.False(DAL.CardOperations.CreditCardAccepted("AMEX"))

        ' A fresh SettingOperations reloaded from the file reads back the saved values.
        DAL.SettingOperations = New SettingOperations()
        DAL.SettingOperations.LoadGeneralSettings()
        Assert.Equal({"VISA/MC/DINERS/DSC/ACH", "pw2=x"}, {DAL.SettingOperations.Settings.ACCEPTED, DAL.SettingOperations.Settings.SmsPw})
        Using main = StartMain()
            ' The expected box reports this number as an AMEX card, which is no longer accepted,
            ' so nothing is stored, as 704 checks.
            main.txtAmCCN.Text = "378282246310005"
            main.txtAmCardLastName.Text = "DOE"
            main.numAmAmount.Value = 5
            main.pnlqCheckAnytime.Visible = True
            Dim said = Dialogs.Answer(Sub() main.btnAmStorePaymentInfo.PerformClick())
            Assert.Equal("Credit Card Type: AMEX Is Not An Accepted Card", said.First())
        End Using
        Assert.Empty(Bidders())

        ' A first run with no qCheck.ini writes one with every card accepted.
        File.Delete(InstallPath & "qCheck.ini")
        DAL.SettingOperations = New SettingOperations()
        Dim loaded As Boolean
        Assert.Empty(Dialogs.Answer(Sub() loaded = DAL.SettingOperations.LoadGeneralSettings()))
        Assert.True(loaded)
        Assert.Contains("ACCEPTED=VISA/MC/AMEX/DINERS/DSC/ACH" & vbLf, Ini())
    End Sub

    <Fact>
    Public Sub ImportExportMergeAndBackup()
        Fresh(1)
        Dim importFile = WriteImport(ImportLine("301", "ADAMS", "QC", ""), "303,1,SHORT", ImportLine("302", "BAKER", "NOQC", ""))
        Dim result As String = Nothing
        Using owner As New Form()
            owner.Show()
            Dim said = Dialogs.Answer(Sub() result = DAL.BidderOperations.ImportBidders(importFile, False, owner, True))
            Assert.Equal({"Missing Column in Line 2 Bidder number: 303. There are only 3 Columns when 26 are expected"}, said)
        End Using
        Assert.Equal("2 bidder(s) were Imported/Updated in the database.", result)
        Assert.Equal({"301", "302"}, Bidders().Select(Function(b) CStr(b("BidNum"))))

        Dim exportFile As String = InstallPath & "export.csv"
        ' The export counts two bidders, and its rows are written with each value in quotes.
        Assert.Equal("2 bidders were exported to the file: " & exportFile, DAL.BidderOperations.ExportBidders(exportFile, True))
        Assert.Contains("""302"",""1"",""ANN"",""BAKER""", File.ReadAllText(exportFile))
        ' Exporting twice to Bidders.CSV must still leave the row in the file.
        For Each pass In {1, 2}
            DAL.BidderOperations.ExportBidders(InstallPath & "Bidders.CSV")
            Assert.Contains("""302"",""1"",""ANN"",""BAKER""", File.ReadAllText(InstallPath & "Bidders.CSV"))
        Next

        Dim other As String = InstallPath & "other.DB"
        ' The database is copied aside before Fresh, so the merge at 742 adds its two bidders to
        ' 401.
        File.Copy(InstallPath & "qCheck.DB", other, True)
        Fresh(1)
        DAL.BidderOperations.ImportBidders(WriteImport(ImportLine("401", "CLARK", "QC", "")))
        Using owner As New Form()
            owner.Show()
            Assert.Equal("2 Bidders Imported/Merged", DAL.BidderOperations.MergeBiddersFromDatabase(other, owner))
        End Using
        Assert.Equal({"301", "302", "401"}, Bidders().Select(Function(b) CStr(b("BidNum"))).OrderBy(Function(n) n))
        ' Importing with True leaves only the imported row, 301 DAVIS, and removes 302 and 401.
        DAL.BidderOperations.ImportBidders(WriteImport(ImportLine("301", "DAVIS", "QC", "")), True)
        Assert.Equal("DAVIS", Bidders().Single()("LastName"))

        ' The backup must match the database's content. A target folder that does not exist makes
        ' it return False.
        Assert.True(modMain.BackupDatabase(InstallPath & "qCheck.bak"))
        Assert.Equal(File.ReadAllText(InstallPath & "qCheck.DB"), File.ReadAllText(InstallPath & "qCheck.bak"))
        Assert.False(modMain.BackupDatabase(InstallPath & "missing" & Path.DirectorySeparatorChar & "qCheck.bak"))
    End Sub

    <Fact>
    Public Sub PruneAndClearTheDatabase()
        Fresh(1)
        DAL.BidderOperations.ImportBidders(WriteImport(ImportLine("501", "KEEP", "QC", ""), ImportLine("502", "GONE", "NOQC", ""), ImportLine("503", "HASID", "NOQC", "900001")))
        Using setup As New frmSetup()
            setup.Show()
            ' No answers the first box. Pruning keeps 501 (QC) and 503 (with a qCheckID) and
            ' deletes NOQC 502 with no id.
            Dim said = Dialogs.Answer(Sub() setup.btnOnlyKeepStatusQcOrQCheckIdIsNotEmpty.PerformClick(), DialogResult.No)
            Assert.Equal("1 Record(s) Were Deleted.", said.Last())
            Assert.Equal({"501", "503"}, Bidders().Select(Function(b) CStr(b("BidNum"))).OrderBy(Function(n) n))

            ' Clearing deletes the two remaining rows and resets the auto bid number to 100, which
            ' is also written to the ini.
            said = Dialogs.Answer(Sub() setup.btnClearDatabase.PerformClick(), DialogResult.No)
            Assert.Equal("2 Record(s) Were Deleted." & Environment.NewLine & "Database Cleared", said.Last())
            Assert.Equal(100D, setup.numAutoBidNumber.Value)
        End Using
        Assert.Empty(Bidders())
        Assert.Contains("AutoBidNumber=100" & vbLf, Ini())
    End Sub

    <Fact>
    Public Sub BiddersAreImportedAtStart()
        Fresh(1, "AutomaticallyImportBidders=True")
        ' With AutomaticallyImportBidders on, opening the main window imports Bidderlist.csv from
        ' the startup folder. The file is deleted in Finally so other tests do not import it.
        Dim startFile As String = Path.Combine(Application.StartupPath, "Bidderlist.csv")
        File.Copy(WriteImport(ImportLine("601", "START", "QC", "")), startFile, True)
        Try
            Using main = StartMain()
            End Using
        Finally
            File.Delete(startFile)
        End Try
        Assert.Equal("START", Bidders().Single()("LastName"))
    End Sub

End Class
