' Drives two parts of the main form: start-up from the command line, and the store-payment entry
' screen. SetupCommandLine reads KEY=VALUE arguments into the ID fields and picks a branch by
' mCommandLineMode. In the charge and batch-ID modes it saves the credentials, runs
' frmBatchProcessing as a modal dialog and then queues the application exit. The store button
' copies the entry fields into the current bidder row and writes it into the qCheck.DB CSV file
' under the install path. In cash-register live mode it also gets a qCheck ID, charges it through
' cEpn and writes the outcome to the same file. AmResetAnywhereMode puts in a fresh bidder row
' with an empty DBID, which the next store treats as a new entry.
Imports qCheck.DAL
Imports qCheck.DAL.SettingOperations
Imports qCheck.DAL.LogOperations
Imports qCheck.DAL.BidderOperations
Imports qCheck.cEpn.EpnException
Imports System.Data.OleDb


Partial Public Class frmMain
    Inherits cBaseForm


#Region "Enums"

#End Region

#Region "Member Variables"
    Private mbSplashLoaded As Boolean = False
    Private mbScanning As Boolean = False
    Private mbIdMode As Boolean = False
    ''' <summary>
    ''' Chooses the branch SetupCommandLine takes; with None it only hides the two panels and loads
    ''' the stored credentials into the ID boxes.
    ''' </summary>
    Private mCommandLineMode As CommandLineModeEnum = CommandLineModeEnum.None
    Private mbFirstNameCopied As Boolean = False
    Private mbLastNameCopied As Boolean = False
#End Region

#Region "Controls"
#End Region


    Public Sub New()
        ' Runs before InitializeComponent, so whatever it loads is in place before the designer
        ' code builds any control.
        LoadSystemFiles()
        ' This call is required by the designer.

        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#Region "Methods: Setup and Teardown"
    ''' <summary>
    ''' Settings credentials are written first, so a U= or P= argument overrides them and a missing
    ''' one leaves the stored value.
    ''' </summary>
    Private Sub SetupCommandLine()

        pnlQcheckStandard.Visible = False
        pnlqCheckAnytime.Visible = False

        '   'we get here if there is a command line parameter from the user so ALWAYS set the defaults from settings'
        '  * PROBLEM IS THAT THE USER CAN EDIT THIS BY MISTANKE
        With DAL.SettingOperations.Settings
            txtIdClientCode.Text = .SmsClientCode
            txtIdPassword.Text = .SmsPw
        End With

        ' Each argument is read as KEY=VALUE. Keys are trimmed and upper-cased, so "u=abc" matches
        ' like "U=abc". Only the text after the first '=' and before any second one is kept:
        ' "P=ab=c" gives "ab".
        Dim commandParams As String() = System.Environment.GetCommandLineArgs()

        Select Case mCommandLineMode

            Case CommandLineModeEnum.GetCcnQcheckIdMode

                pnlqCheckIdMode.Visible = True
                pnlqCheckIdMode.Dock = DockStyle.Fill
                For idx As Integer = 0 To commandParams.Length - 1
                    Dim args() As String
                    args = commandParams(idx).Split(New Char() {"="})
                    ' An argument without '=', such as the program path, yields one element and is
                    ' skipped.
                    If args.Length > 1 Then
                        Select Case args(0).ToUpper.Trim
                            Case "U"
                                txtIdClientCode.Text = args(1).Trim
                            Case "P"
                                txtIdPassword.Text = args(1).Trim
                            Case "BIDN"
                                txtIdBidNo.Text = args(1).Trim
                            Case "FNAME"
                                txtIdFirstName.Text = args(1).Trim
                            Case "LNAME"
                                txtIdLastName.Text = args(1).Trim
                            Case "ADDR"
                        End Select
                    End If

                    txtIdCCN.Focus()
                Next idx

            ' Both modes read only the credential keys. They hand empty qcheckId and localDb
            ' strings to the batch form.
            Case CommandLineModeEnum.ProcessCharges, CommandLineModeEnum.GetAllQcheckID

                'the qcheck account #
                Dim qcheckId As String = ""

                'updates the qcheck acct# local db with results
                Dim localDb As String = ""

                For idx As Integer = 0 To commandParams.Length - 1
                    Dim args() As String
                    args = commandParams(idx).Split(New Char() {"="})
                    If args.Length > 1 Then
                        Select Case args(0).ToUpper.Trim

                            Case "U"
                                txtIdClientCode.Text = args(1).Trim

                            Case "P"
                                txtIdPassword.Text = args(1).Trim

                        End Select
                    End If

                Next idx

                'Resave
                SaveClientCodeAndPasswordToIniFile(txtIdClientCode.Text, txtIdPassword.Text)

                mBatchProcessing = New frmBatchProcessing(mCommandLineMode, qcheckId, localDb)

                ' ShowDialog blocks until the batch form is closed; the refreshes run only after
                ' that. The run then ends once this form's Load has returned: a form closed inside
                ' its own Load cannot be shown.
                mBatchProcessing.ShowDialog(Me)
                Me.Refresh()
                mBatchProcessing.Refresh()
                BeginInvoke(New MethodInvoker(AddressOf Application.Exit))


        End Select

    End Sub


#End Region


#Region "Data Members"


    ''' <summary>
    ''' Replaces the bidder with a new row whose DBID is Guid.Empty. The store handler takes that
    ''' value as the sign of a new entry and gives it a fresh id, bid number, order 1 and the typed
    ''' amount.
    ''' </summary>
    Private Sub AmResetAnywhereMode()
        ClearControls()
        Me.txtAmPhone.Text = ""
        Me.picAuctionCCType.Image = Nothing
        Me.picCashRegisterCCType.Image = Nothing
        Me.picCashRegLiveCCType.Image = Nothing

        txtAmCCN.PasswordChar = ""
        lblAmCcnType.Text = ""

        mCurrentBidder = DAL.BidderOperations.NewBidder()
        mCurrentBidder("DBID") = Guid.Empty

        txtAmCCN.Focus()

    End Sub


    ''' <summary>
    ''' Validates the entry and copies it into mCurrentBidder, then replaces or appends that row in
    ''' qCheck.DB. In live mode it charges the bidder and rewrites the row with the outcome. The
    ''' early Exit Sub paths leave without running the image and mask resets after End Try. Those
    ''' resets run after a success or a caught exception.
    ''' </summary>
    Private Sub btnAmStorePaymentInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAmStorePaymentInfo.Click

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Try
            Dim epn As cEpn

            Dim ErrorCount As Integer = 0
            ' AmValidate returning False stops before any row is changed or saved.
            Dim result As Boolean = AmValidate()
            If Not result Then Exit Sub

            Dim Amt As Decimal = numAmAmount.Value
            ' An amount whose text is "0" stops here, before anything is stored.
            If Amt.ToString() = "0" Then
                MsgBox("Amount Required")
                Exit Sub
            End If

            ' Public key used below to RSA-encrypt the card number before it is put in the row.
            Dim pubKey As String = My.Settings.Item("PublicKey")


            Dim qcheckMode As SettingOperations.qCheckModeEnum = DAL.SettingOperations.Settings.qCheckMode

            ' epn is created only here. It is used only in the live-mode branch further down,
            ' after all three credentials were found non-empty.
            If qcheckMode = SettingOperations.qCheckModeEnum.CashRegisterLiveMode Then


                'Cash Register Live Mode    Use sqlite db
                With DAL.SettingOperations.Settings
                    If .SmsClientCode = "" Or .SmsPw = "" Or .SmsServer = "" Then
                        MsgBox("Please setup the correct credentials prior to processing payments")
                        Exit Sub
                    End If

                    epn = New cEpn(.SmsClientCode, .SmsPw, .SmsServer)
                End With

            End If

            ' 32 slots, 0 to 31. Slots 0 to 30 mirror the row's columns in the CSV file's order,
            ' and slot 31 carries the charge error message, set only in live mode.
            Dim Data(31) As Object

            Dim dataRow As DataRow

            mCurrentBidder = DAL.BidderOperations.NoNulls(mCurrentBidder)
            ' dataRow and mCurrentBidder name the same DataRow, so every edit below is also seen
            ' by the charge code, which reads mCurrentBidder.
            dataRow = mCurrentBidder


            ' With no card first name, both names start blank. The LastName fallback further down
            ' then fills the last name from the card: first "" and last "Lee" end as FirstName ""
            ' and LastName "Lee".
            If txtAmCardFirstName.Text <> "" Then
                dataRow("FirstName") = txtAmCardFirstName.Text.Trim  'mCurrentBidder("CardFName")
                dataRow("LastName") = txtAmCardLastName.Text.Trim ' mCurrentBidder("CardLName")
            Else
                dataRow("FirstName") = ""
                dataRow("LastName") = ""
            End If

            dataRow("Phone") = txtAmPhone.Text.Trim
            dataRow("Email") = txtAmEmail.Text.Trim
            dataRow("TableHost") = ""


            dataRow("StreetAddress") = txtAmAddress1.Text.Trim
            dataRow("StreetAddress2") = txtAmAddress2.Text.Trim
            dataRow("City") = txtAmCity.Text.Trim
            dataRow("State") = Me.cboAmStates.Text
            dataRow("Zipcode") = txtAmZip.Text.Trim
            dataRow("Country") = Me.cboAmCountry.Text

            'CCN INFO hereon; a card the row already holds is kept while a number is typed
            If dataRow("CCN") = "" And Me.txtAmCCN.Text.Trim.Length > 0 Then
                Dim cRSA As New RsaEncryption

                dataRow("CCN") = cRSA.Encrypt(txtAmCCN.Text.Trim(), pubKey)

                ' The card box's dashes are dropped, and PadLeft makes the Substring safe for
                ' short input: "123" becomes "0123", and "3782-8224-6310-005" yields "0005".
                Dim Last4 As String = CreditCard.StripInvalidCharsFromCreditCardNumber(txtAmCCN.Text.Trim).PadLeft(4, "0")
                dataRow("Last4") = Last4.Substring(Last4.Length - 4, 4)

                If dataRow("CCN").Length = 0 Then dataRow("CardType") = "" Else dataRow("CardType") = lblSmCcnType.Text
            ElseIf Me.txtAmCCN.Text.Trim.Length = 0 Then
                dataRow("CCN") = ""
                dataRow("Last4") = ""
                dataRow("CardType") = "ECheck"
            End If
            ' The "/" is always present, so both combo boxes blank gives "/", length 1, which
            ' stores an empty ExpDate. "04/27" is stored as it is.
            Dim ExpDate As String = cboAmCcnExpMonth.Text & "/" & cboAmCcnExpYear.Text

            If Len(ExpDate) < 2 Then
                dataRow("ExpDate") = ""
            Else
                dataRow("ExpDate") = ExpDate
            End If

            dataRow("CardFName") = Me.txtAmCardFirstName.Text.Trim
            dataRow("CardLName") = Me.txtAmCardLastName.Text.Trim

            If dataRow("LastName") = String.Empty Then
                dataRow("LastName") = dataRow("CardLName")
            End If

            dataRow("CheckRoutingNumber") = ""
            dataRow("CheckAccountNumber") = ""
            dataRow("AccountNumberLast4") = ""
            dataRow("CheckNumber") = ""
            dataRow("CheckAccountFirstName") = ""
            dataRow("CheckAccountLastName") = ""
            ' QC marks an entry that has a typed card number; others get an empty status.
            If Me.txtAmCCN.Text.Trim.Length > 0 Then dataRow("Status") = "QC" Else dataRow("Status") = ""

            ' Only new entries get an id, bid number, order, amount, limit and result here. An
            ' existing row keeps the Amount it already had, whatever the amount box now shows.
            If dataRow("DBID").ToString = Guid.Empty.ToString Or dataRow("DBID").ToString = "" Then
                dataRow("DBID") = Guid.NewGuid
                dataRow("BidNum") = DAL.BidderOperations.GetNextBidNumber
                dataRow("OrderNo") = 1
                If dataRow("qCheckID") = "" Then dataRow("qCheckID") = ""
                dataRow("Amount") = Me.numAmAmount.Value
                dataRow("Limit") = 0
                dataRow("Result") = ""
            End If


            Data(0) = dataRow("DBID")
            Data(1) = dataRow("BidNum")
            Data(2) = dataRow("OrderNo")
            Data(3) = dataRow("FirstName")
            Data(4) = dataRow("LastName")
            Data(5) = dataRow("qCheckID") 'the id is assigned by the charge
            Data(6) = dataRow("CardType")
            Data(7) = dataRow("Last4")
            Data(8) = dataRow("ExpDate")
            Data(9) = dataRow("Limit")
            Data(10) = dataRow("Status")
            Data(11) = dataRow("Amount")
            Data(12) = dataRow("Result")
            Data(13) = dataRow("CardLName")
            Data(14) = dataRow("CardFName")
            Data(15) = dataRow("StreetAddress")
            Data(16) = dataRow("StreetAddress2")
            Data(17) = dataRow("City")
            Data(18) = dataRow("State")
            Data(19) = dataRow("Zipcode")
            Data(20) = dataRow("Country")
            Data(21) = dataRow("Phone")
            Data(22) = dataRow("Email")
            Data(23) = dataRow("CheckRoutingNumber")
            Data(24) = dataRow("AccountNumberLast4")
            Data(25) = dataRow("CheckNumber")
            Data(26) = dataRow("CCN")
            Data(27) = dataRow("CheckAccountNumber")
            Data(28) = dataRow("CheckAccountFirstName")
            Data(29) = dataRow("CheckAccountLastName")

            Data(30) = dataRow("TableHost")

            ' The row key is DBID in column 0 plus OrderNo in column 2. A matching row is removed
            ' and Data appended in its place; otherwise Data is appended. The file is rewritten in
            ' either case.
            Dim ds As CSVData = New CSVData


            ds.LoadCSV(GetInstallPath() & "\qCheck.DB", True)
            Dim Found As Boolean = False
            For z As Integer = 0 To ds.CSVDataSet.Tables(0).Rows.Count - 1
                If ds.CSVDataSet.Tables(0).Rows(z).Item(0) = Data(0) And ds.CSVDataSet.Tables(0).Rows(z).Item(2) = Data(2) Then

                    ds.CSVDataSet.Tables(0).Rows.Remove(ds.CSVDataSet.Tables(0).Rows(z))
                    ds.CSVDataSet.Tables(0).Rows.Add(Data)

                    ds.CSVDataSet.AcceptChanges()
                    ds.SaveAsCSV(GetInstallPath() & "\qCheck.DB")

                    Found = True

                End If
            Next
            If Not Found Then
                ds.CSVDataSet.Tables(0).Rows.Add(Data)
                ds.CSVDataSet.AcceptChanges()
                ds.SaveAsCSV(GetInstallPath() & "\qCheck.DB")
            End If
            Found = False


            ' Drops only the local name; mCurrentBidder still holds the edited row.
            dataRow = Nothing

            ' Auction mode only stores the entry; nothing is charged.
            Select Case qcheckMode
                Case SettingOperations.qCheckModeEnum.AuctionMode

                Case SettingOperations.qCheckModeEnum.CashRegisterLiveMode
                    Try

                        Dim result2 As String
                        ' The ID is fetched only when the row has none, and it stays in the row
                        ' for later stores of the same entry.
                        If mCurrentBidder("qCheckID") = "" Then mCurrentBidder("qCheckID") = epn.GetQcheckID(mCurrentBidder)

                        ' A charge is made only with an ID and a positive amount. Otherwise Result
                        ' keeps what the row already had.
                        If mCurrentBidder("qCheckID").Length > 0 And mCurrentBidder("Amount") > 0 Then
                            result2 = epn.ChargeBidderByQcheckID(mCurrentBidder("qCheckID"), mCurrentBidder("Amount"))

                            ' A numeric reply counts as success. Any other text is the error
                            ' message and raises ErrorCount, which shows the ACH notice after the
                            ' file is saved.
                            If Not IsNumeric(result2) Then
                                ErrorCount = ErrorCount + 1
                                mCurrentBidder("Result") = "Error"
                                mCurrentBidder("ErrorMessage") = result2
                            Else
                                mCurrentBidder("Result") = "SUCCESS"
                                mCurrentBidder("ErrorMessage") = ""
                            End If

                        Else
                            'error due to ONE of the following

                            'no qcheck id, this is bad ..
                        End If
                    Catch em As cEpn.EpnException
                        ' A cEpn exception sets Result to its message but does not raise
                        ' ErrorCount, so the ACH notice is not shown for it.
                        mCurrentBidder("Result") = em.Message
                    Catch ex As Exception
                        DAL.log(ex.Message.ToString)
                        MsgBox(ex.Message.ToString)
                    End Try

                    ' Writes the ID obtained by the charge into the copy that is saved again.
                    Data(5) = mCurrentBidder("qCheckID")

                    ' A failure whose message is exactly "ACH Account may not be setup" keeps its
                    ' own Result text; any other non-SUCCESS outcome is saved as DECLINED. The
                    ' message goes to slot 31 in both cases.
                    If mCurrentBidder("Result") <> "SUCCESS" And mCurrentBidder("ErrorMessage") <> "ACH Account may not be setup" Then
                        Data(31) = mCurrentBidder("ErrorMessage")
                        Data(12) = "DECLINED"
                    Else
                        Data(12) = mCurrentBidder("Result")
                        Data(31) = mCurrentBidder("ErrorMessage")
                    End If

                    ' The file is read again and the row saved before the charge is overwritten
                    ' with the same DBID and OrderNo key, now with ID, result and message.
                    Dim ds2 As New CSVData

                    ds2.LoadCSV(GetInstallPath() & "\qCheck.DB", True)

                    For z As Integer = 0 To ds2.CSVDataSet.Tables(0).Rows.Count - 1
                        If ds2.CSVDataSet.Tables(0).Rows(z).Item(0) = Data(0) And ds2.CSVDataSet.Tables(0).Rows(z).Item(2) = Data(2) Then

                            ds2.CSVDataSet.Tables(0).Rows.Remove(ds2.CSVDataSet.Tables(0).Rows(z))
                            ds2.CSVDataSet.Tables(0).Rows.Add(Data)

                            ds2.CSVDataSet.AcceptChanges()
                            ds2.SaveAsCSV(GetInstallPath() & "\qCheck.DB")

                            Found = True

                        End If
                    Next
                    If Not Found Then
                        ds2.CSVDataSet.Tables(0).Rows.Add(Data)
                        ds2.CSVDataSet.AcceptChanges()
                        ds2.SaveAsCSV(GetInstallPath() & "\qCheck.DB")

                    End If
                    Found = False

            End Select

            ' Runs in every mode once the file is written, auction entries included.
            Me.confirmationCharge()
            DAL.BidderOperations.ExportCardList()


            If Not ErrorCount = 0 Then
                MsgBox("qCheck was unable to process your ACH charge." & vbNewLine _
         & "Please contact Support at 800-555-0100 to ensure" & vbNewLine _
         & "that your account is ACH enabled." & vbNewLine & vbNewLine _
         & "Once confirmed, please try again.", MsgBoxStyle.OkOnly, "ACH Account may not be set up.")
            End If

            ' The form is reset only after a run with no uncaught error. A failure keeps the typed
            ' entry for another try.
            AmResetAnywhereMode()
        Catch ex As Exception
            DAL.log(ex.Message.ToString)
            MsgBox(ex.ToString)
        End Try

        picAuctionCCType.Image = Nothing
        picCashRegisterCCType.Image = Nothing
        picCashRegLiveCCType.Image = Nothing
        txtAmCCN.PasswordChar = ""
    End Sub

    Private Sub btnAmStartOver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAmStartOver.Click
        ' With every listed box blank there is nothing to lose, so the form resets without asking.
        If txtAmCCN.Text = "" And cboAmCcnExpMonth.Text = "" And cboAmCcnExpYear.Text = "" And txtAmCardFirstName.Text = "" And txtAmCardLastName.Text = "" And txtAmEmail.Text = "" And txtAmAddress1.Text = "" And txtAmAddress2.Text = "" And txtAmCity.Text = "" And txtAmZip.Text = "" Then
            AmResetAnywhereMode()

            picAuctionCCType.Image = Nothing
            picCashRegisterCCType.Image = Nothing
            picCashRegLiveCCType.Image = Nothing
            txtAmCCN.PasswordChar = ""

            LabelAm19.ForeColor = Drawing.Color.Black
            LabelAm22.ForeColor = Drawing.Color.Black
            LabelAm14.ForeColor = Drawing.Color.Black
            LabelAm7.ForeColor = Drawing.Color.Black
            lblAmCCN.ForeColor = Drawing.Color.Black
            LabelAm19.ForeColor = Drawing.Color.Black
            LabelAm23.ForeColor = Drawing.Color.Black
            LabelAm22.ForeColor = Drawing.Color.Black
            lblAmStep2.ForeColor = Drawing.Color.Blue
            Exit Sub
        End If

        ' MessageBox.Show returns a DialogResult, compared here with MsgBoxResult.Yes. The two
        ' enums share the value for Yes.
        If MessageBox.Show("Warning: This will delete the entered Credit Card information." & vbNewLine & vbNewLine &
             "Do you wish to clear this information and start over?", "Start Over Confirmation",
             MessageBoxButtons.YesNo) = MsgBoxResult.Yes Then

            AmResetAnywhereMode()

            picAuctionCCType.Image = Nothing
            picCashRegisterCCType.Image = Nothing
            picCashRegLiveCCType.Image = Nothing
            txtAmCCN.PasswordChar = ""

            LabelAm19.ForeColor = Drawing.Color.Black
            LabelAm22.ForeColor = Drawing.Color.Black
            LabelAm14.ForeColor = Drawing.Color.Black
            LabelAm7.ForeColor = Drawing.Color.Black
            lblAmCCN.ForeColor = Drawing.Color.Black
            LabelAm19.ForeColor = Drawing.Color.Black
            LabelAm23.ForeColor = Drawing.Color.Black
            LabelAm22.ForeColor = Drawing.Color.Black
            lblAmStep2.ForeColor = Drawing.Color.Blue
        Else
            Exit Sub
        End If
    End Sub

    Private Sub numAmAmount_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles numAmAmount.Enter
        ' The length is the text length with "3" appended, converted back to a number: 12.50 gives
        ' "12.50", length 5, so 53. That is past the end of the text, so the whole entry is
        ' selected on entering the box.
        numAmAmount.Select(0, numAmAmount.Value.ToString.Length & "3")
    End Sub


#End Region


End Class
