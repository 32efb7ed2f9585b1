' Builds a 31-slot record from the current bidder row (mCurrentBidder) and writes it into the
' qCheck.DB CSV file in the install folder, then runs the card list export. RegisterAttendeeID
' fills the bidder from the ID panel, and SaveAttendeeToDatabase fills it from the standard-mode
' panel, encrypting a typed card number with the public key from settings. Handlers for the bidder
' selector and existing-bidder forms send control back to standard mode, load a bidder by bid
' number, or prepare a fresh row for an extra payment source under the next order number.
' AmSetupMode and AmValidate prepare and check the Am card panel. Both save paths assume
' mCurrentBidder already holds a row with every column they read.
Imports qCheck.BaseClasses
Imports qCheck.BidderOperations

Partial Public Class frmMain
    Inherits qCheck.cBaseForm


    ''' <summary>
    ''' Saves the ID-panel entry: the names come from the text boxes, the address fields are blanked
    ''' and Status becomes "QC". Unlike SaveAttendeeToDatabase, slot 26 here gets the encryption of
    ''' whatever CCN holds, while the row itself keeps CCN unchanged.
    ''' </summary>
    Private Sub RegisterAttendeeID()
        Dim PublicKey As String = My.Settings("PublicKey")
        Dim RSA As New RsaEncryption
        Dim outputArray(30) As Object
        With mCurrentBidder
            .Item("FirstName") = txtIdFirstName.Text
            .Item("LastName") = txtIdLastName.Text.Trim
            .Item("StreetAddress") = ""
            .Item("City") = ""
            .Item("State") = ""
            .Item("Zipcode") = ""
            .Item("Status") = "QC"

            ' A zero GUID or an empty value marks an unsaved row, and a DBNull DBID also converts
            ' to "" here, so all three start a new identity with zeroed qCheck fields. A row that
            ' is already saved keeps its DBID, BidNum and qCheck values.
            If .Item("DBID").ToString = Guid.Empty.ToString Or .Item("DBID").ToString = "" Then
                .Item("DBID") = Guid.NewGuid
                .Item("BidNum") = txtIdBidNo.Text
                .Item("OrderNo") = 1
                .Item("qCheckID") = ""
                .Item("Amount") = 0
                .Item("Limit") = 0
                .Item("Result") = ""
            End If

            ' An empty order number box always falls back to 1, overriding any OrderNo the row
            ' already had.
            If txtIdOrderNumber.Text <> "" Then
                .Item("OrderNo") = txtIdOrderNumber.Text
            Else
                .Item("OrderNo") = 1
            End If
            ' An order number above 1 gets a fresh DBID when its DBID is stored under another
            ' order number, so each extra payment source becomes a separate row under the same
            ' bid number. A stored row keeps its DBID and is updated in place.
            If .Item("OrderNo") > 1 Then
                ' When GetBidder finds no row for this DBID, the DBID set above is kept. For
                ' example, with a DBID saved under OrderNo 1 and a box reading 2, "1" <> "2" gives
                ' a new GUID and the first row is left alone.
                Dim stored As DataRow = DAL.BidderOperations.GetBidder(.Item("DBID").ToString)
                If stored IsNot Nothing AndAlso stored("OrderNo").ToString <> .Item("OrderNo").ToString Then .Item("DBID") = Guid.NewGuid()
            End If


            'CARD DATA SECTION
            outputArray(0) = .Item("DBID")
            ' Slot order follows the column order of qCheck.DB, because Rows.Add fills columns by
            ' position. The match loop below compares slots 0 and 2 with columns 0 and 2, so DBID
            ' and OrderNo must stay in those slots.
            outputArray(1) = .Item("BidNum")
            outputArray(2) = .Item("OrderNo")
            outputArray(3) = .Item("FirstName")
            outputArray(4) = .Item("LastName")
            outputArray(5) = .Item("qCheckID")
            outputArray(6) = .Item("CardType")
            outputArray(7) = .Item("Last4")
            outputArray(8) = .Item("ExpDate")
            outputArray(9) = .Item("Limit")         'qCheck Table items
            outputArray(10) = .Item("Status")
            outputArray(11) = .Item("Amount")
            outputArray(12) = .Item("Result")       'qCheck results records

            'ADDRESS SECTION
            outputArray(13) = .Item("CardLName")
            outputArray(14) = .Item("CardFName")
            outputArray(15) = .Item("StreetAddress")
            outputArray(16) = .Item("StreetAddress2")
            outputArray(17) = .Item("City")
            outputArray(18) = .Item("State")
            outputArray(19) = .Item("Zipcode")
            outputArray(20) = .Item("Country")
            outputArray(21) = .Item("Phone")
            outputArray(22) = .Item("Email")

            'CHECK SECTION
            outputArray(23) = .Item("CheckRoutingNumber")
            outputArray(24) = .Item("AccountNumberLast4")
            outputArray(25) = .Item("CheckNumber")
            outputArray(26) = RSA.Encrypt(.Item("CCN"), PublicKey)
            outputArray(27) = .Item("CheckAccountNumber")
            outputArray(28) = .Item("CheckAccountFirstName")
            outputArray(29) = .Item("CheckAccountLastName")
            'Additional header information
            outputArray(30) = .Item("TableHost")


        End With 'active bidder

        Dim BidTable As New CSVData
        ' The whole file is read into a DataSet. A row whose DBID and OrderNo both equal the new
        ' record is removed, and the new values are appended at the end of the table, so a
        ' replaced row moves to the end. The file is rewritten after each replacement.
        BidTable.LoadCSV(DAL.GetInstallPath & "\qCheck.DB", True)
        Dim isUpdate As Boolean = False
        For bidderIx As Integer = 0 To BidTable.CSVDataSet.Tables(0).Rows.Count - 1 Step 1
            If BidTable.CSVDataSet.Tables(0).Rows(bidderIx)(0) = outputArray(0) And BidTable.CSVDataSet.Tables(0).Rows(bidderIx)(2) = outputArray(2) Then
                BidTable.CSVDataSet.Tables(0).Rows.Remove(BidTable.CSVDataSet.Tables(0).Rows(bidderIx))
                BidTable.CSVDataSet.Tables(0).Rows.Add(outputArray)
                BidTable.CSVDataSet.AcceptChanges()
                BidTable.SaveAsCSV(DAL.GetInstallPath & "\qCheck.DB")
                isUpdate = True
            End If
        Next
        ' With no matching row, the record is appended as a new row and the file is saved once.
        If isUpdate = False Then
            BidTable.CSVDataSet.Tables(0).Rows.Add(outputArray)
            BidTable.CSVDataSet.AcceptChanges()
            BidTable.SaveAsCSV(DAL.GetInstallPath & "\qCheck.DB")
        End If

        ' The card list export runs after every save, whether a row was replaced or added.
        DAL.BidderOperations.ExportCardList()

    End Sub

    ''' <summary>
    ''' Copies the standard-mode form into the current bidder, writes it to qCheck.DB with the same
    ''' match-and-replace steps as RegisterAttendeeID, and then resets standard mode. CCN on the row
    ''' already holds the encrypted value, so slot 26 copies it unchanged.
    ''' </summary>
    Private Sub SaveAttendeeToDatabase()
        Dim RSA As New RsaEncryption
        Dim PublicKey As String = My.Settings("PublicKey")
        Dim outputArray(30) As Object

        With mCurrentBidder
            .Item("FirstName") = txtSmFirstName.Text
            .Item("LastName") = txtSmLastName.Text.Trim
            .Item("Phone") = txtSmPhone.Text.Trim
            .Item("Email") = txtSmEmail.Text.Trim
            .Item("TableHost") = txtSmTableHost.Text.Trim
            .Item("StreetAddress") = txtSmAddress1.Text.Trim
            .Item("StreetAddress2") = txtSmAddress2.Text.Trim
            .Item("City") = txtSmCity.Text.Trim
            .Item("State") = cboSmStates.Text
            .Item("Zipcode") = txtSmZip.Text.Trim
            .Item("Country") = cboSmCountry.Text

            ' A number is encrypted only when the record holds no CCN yet and one was typed. With
            ' no number typed, CCN, Last4 and CardType are cleared together; a stored card, which
            ' the locked box shows by its Last4, is kept.
            If .Item("CCN").ToString = "" And txtSmCCN.Text.Trim.Length > 0 Then
                .Item("CCN") = RSA.Encrypt(txtSmCCN.Text.Trim, PublicKey)
                ' The dashes the card box shows are dropped, and short input is padded so the
                ' Substring below cannot run out of range. "12" becomes "0012", and
                ' "3782-8224-6310-005" yields "0005".
                Dim Last4 As String = CreditCard.StripInvalidCharsFromCreditCardNumber(txtSmCCN.Text.Trim).PadLeft(4, CChar("0"))
                .Item("Last4") = Last4.Substring(Last4.Length - 4, 4)
                If .Item("CCN").Length = 0 Then
                    .Item("CardType") = ""
                Else
                    .Item("CardType") = CreditCard.DetermineCreditCardType(txtSmCCN.Text.Trim)
                End If
            ElseIf txtSmCCN.Text.Trim.Length = 0 Then
                .Item("CCN") = ""
                .Item("Last4") = ""
                .Item("CardType") = ""
            End If
            'use cboSmCcnExpMonth and cboSmCcnExpYear for expiration
            Dim MonthYear As String = cboSmCcnExpMonth.Text & "/" & cboSmCcnExpYear.Text
            ' MonthYear always contains "/", so its length is at least 1. With both combos empty
            ' it is just "/" (length 1) and is stored as "". With only the month picked, "05/"
            ' (length 3) is stored as it is.
            If Len(MonthYear) < 2 Then
                .Item("ExpDate") = ""
            Else
                .Item("ExpDate") = MonthYear
            End If
            .Item("CardFName") = txtSmCcnFirstName.Text
            .Item("CardLName") = txtSmCcnLastName.Text.Trim
            ' The check fields are blanked on every save from this form, so a row saved here keeps
            ' card data only.
            .Item("CheckRoutingNumber") = ""
            .Item("CheckAccountNumber") = ""
            .Item("AccountNumberLast4") = ""
            .Item("CheckNumber") = ""
            .Item("CheckAccountFirstName") = ""
            .Item("CheckAccountLastName") = ""

            ' A typed card number sets Status to "QC". With the box empty, "NOQC" is kept and any
            ' other status is cleared: a row marked "QC" whose box is now empty is saved with
            ' Status "".
            If txtSmCCN.Text.Trim.Length > 0 Then
                .Item("Status") = "QC"
            Else
                If .Item("Status") <> "NOQC" Then .Item("Status") = ""
            End If

            ' The same new-row test as RegisterAttendeeID, but here BidNum and OrderNo come from
            ' the form's boxes. The next line sets OrderNo again from the box whenever the box is
            ' not empty, even for a saved row.
            If .Item("DBID").ToString = Guid.Empty.ToString Or .Item("DBID").ToString = "" Then
                .Item("DBID") = Guid.NewGuid
                .Item("BidNum") = txtSmBidNo.Text
                .Item("OrderNo") = txtSmOrderNumber.Text
                .Item("qCheckID") = ""
                .Item("Amount") = 0
                .Item("Limit") = 0
                .Item("Result") = ""
            End If
            If txtSmOrderNumber.Text <> "" Then .Item("OrderNo") = txtSmOrderNumber.Text
            ' An order number above 1 gets a fresh DBID when its DBID is stored under another
            ' order number, so each extra payment source for a bid number becomes its own row
            ' instead of replacing the first. A stored row keeps its DBID and is updated in place.
            If .Item("OrderNo") > 1 Then
                Dim stored As DataRow = DAL.BidderOperations.GetBidder(.Item("DBID").ToString)
                If stored IsNot Nothing AndAlso stored("OrderNo").ToString <> .Item("OrderNo").ToString Then .Item("DBID") = Guid.NewGuid()
            End If

            'CARD DATA SECTION
            outputArray(0) = .Item("DBID")
            outputArray(1) = .Item("BidNum")
            outputArray(2) = .Item("OrderNo")
            outputArray(3) = .Item("FirstName")
            outputArray(4) = .Item("LastName")
            outputArray(5) = .Item("qCheckID")
            outputArray(6) = .Item("CardType")
            outputArray(7) = .Item("Last4")
            outputArray(8) = .Item("ExpDate")
            outputArray(9) = .Item("Limit")         'qCheck Table items
            outputArray(10) = .Item("Status")
            outputArray(11) = .Item("Amount")
            outputArray(12) = .Item("Result")       'qCheck results records

            'ADDRESS SECTION
            outputArray(13) = .Item("CardLName")
            outputArray(14) = .Item("CardFName")
            outputArray(15) = .Item("StreetAddress")
            outputArray(16) = .Item("StreetAddress2")
            outputArray(17) = .Item("City")
            outputArray(18) = .Item("State")
            outputArray(19) = .Item("Zipcode")
            outputArray(20) = .Item("Country")
            outputArray(21) = .Item("Phone")
            outputArray(22) = .Item("Email")

            'CHECK SECTION
            outputArray(23) = .Item("CheckRoutingNumber")
            outputArray(24) = .Item("AccountNumberLast4")
            outputArray(25) = .Item("CheckNumber")
            outputArray(26) = .Item("CCN")        'RSA encrypted value
            outputArray(27) = .Item("CheckAccountNumber")
            outputArray(28) = .Item("CheckAccountFirstName")
            outputArray(29) = .Item("CheckAccountLastName")
            'Additional header information
            outputArray(30) = .Item("TableHost")


        End With 'active bidder

        ' The start-over and use-card-name buttons are hidden once the record is about to be
        ' written.
        btnSmStartOver.Visible = False
        btnSmUseCardName.Visible = False

        Dim BidTable As New CSVData
        BidTable.LoadCSV(DAL.GetInstallPath & "\qCheck.DB", True)
        Dim isUpdate As Boolean = False
        For bidderIx As Integer = 0 To BidTable.CSVDataSet.Tables(0).Rows.Count - 1 Step 1
            If BidTable.CSVDataSet.Tables(0).Rows(bidderIx)(0) = outputArray(0) And BidTable.CSVDataSet.Tables(0).Rows(bidderIx)(2) = outputArray(2) Then
                BidTable.CSVDataSet.Tables(0).Rows.Remove(BidTable.CSVDataSet.Tables(0).Rows(bidderIx))
                BidTable.CSVDataSet.Tables(0).Rows.Add(outputArray)
                BidTable.CSVDataSet.AcceptChanges()
                BidTable.SaveAsCSV(DAL.GetInstallPath & "\qCheck.DB")
                isUpdate = True
            End If
        Next
        If isUpdate = False Then
            BidTable.CSVDataSet.Tables(0).Rows.Add(outputArray)
            BidTable.CSVDataSet.AcceptChanges()
            BidTable.SaveAsCSV(DAL.GetInstallPath & "\qCheck.DB")
        End If

        DAL.BidderOperations.ExportCardList()

        ' Standard mode is reset last, so the form clears only after the file and the export are
        ' updated.
        SmResetStandardMode()

    End Sub

    ''' <summary>
    ''' A row with a value in column 0 loads that bidder by its bid number. A null first column, or
    ''' any exception, including one from a Nothing row, re-enables bid number entry so the user can
    ''' type one.
    ''' </summary>
    Private Sub mBidderSelect_RecordSelected(ByVal bidder As System.Data.DataRow) Handles mBidderSelect.RecordSelected
        Try
            If Not bidder.IsNull(0) Then
                SmFindBidderByBidNo(bidder.Item("BidNum"))
            Else
                btnSmEnterBid.Enabled = True
                txtSmBidNo.Enabled = True
            End If
        Catch ex As Exception
            btnSmEnterBid.Enabled = True
            txtSmBidNo.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Starts an extra payment source for an existing bidder: it looks up the row by DBID, then
    ''' takes every row with the same bid number sorted by OrderNo, highest first. Any exception is
    ''' logged and shown, and lblNewBidder is hidden either way.
    ''' </summary>
    Private Sub mExistingBidder_AddAnotherPaySource(ByVal DBID As System.Guid) Handles mExistingBidder.AddAnotherPaySource
        Try

            Dim activeBidder As DataRow
            activeBidder = DAL.BidderOperations.GetBidder(DBID.ToString)

            Dim bidders As List(Of DataRow)
            bidders = (From row In DAL.BidderOperations.GetBidders(Convert.ToInt32(activeBidder("BidNum"))) Order By row.Item("OrderNo") Descending).ToList

            ' With rows holding OrderNo 1 and 2, the first item after the descending sort is 2, so
            ' the new order number is 3. An empty list makes Item(0) throw, which goes to the
            ' Catch.
            Dim newOrderNumber As Integer = bidders.Item(0).Item("OrderNo") + 1
            txtSmOrderNumber.Text = newOrderNumber
            LabelSm4.Visible = True
            txtSmOrderNumber.Visible = True

            Dim mNewMember As DataRow = DAL.BidderOperations.NewBidder

            With mNewMember
                ' Guid.Empty marks the row as unsaved, so the DBID test in the save methods gives
                ' it a new GUID and resets qCheckID, Amount, Limit and Result. Names, address,
                ' contact and TableHost are copied from the active bidder, but no card fields are.
                .Item("DBID") = Guid.Empty
                .Item("BidNum") = activeBidder.Item("BidNum")
                .Item("OrderNo") = newOrderNumber
                .Item("FirstName") = activeBidder.Item("FirstName")
                .Item("LastName") = activeBidder.Item("LastName")
                .Item("StreetAddress") = activeBidder.Item("StreetAddress")
                .Item("StreetAddress2") = activeBidder.Item("StreetAddress2")
                .Item("City") = activeBidder.Item("City")
                .Item("State") = activeBidder.Item("State")
                .Item("Zipcode") = activeBidder.Item("Zipcode")
                .Item("Country") = activeBidder.Item("Country")
                .Item("Phone") = activeBidder.Item("Phone")
                .Item("Email") = activeBidder.Item("Email")
                .Item("TableHost") = activeBidder.Item("TableHost")
            End With

            ' The new row becomes mCurrentBidder before it is displayed, so the next save writes
            ' this row and not the original.
            mCurrentBidder = mNewMember
            activeBidder = Nothing
            bidders = Nothing
            SmDisplayBidder(mNewMember)
        Catch ex As Exception
            DAL.log(ex.Message.ToString)
            MsgBox(ex.ToString)
        End Try
        lblNewBidder.Visible = False
    End Sub

    Private Sub mExistingBidder_BidderDeleted(ByVal DBID As System.Guid) Handles mExistingBidder.BidderDeleted
        DAL.BidderOperations.ExportCardList()
        SmResetStandardMode()
    End Sub

    ''' <summary>
    ''' Copies the card-holder names into the attendee names when at least one is filled in. Both
    ''' names are copied, so a blank card last name next to a filled first name clears the
    ''' attendee's last name.
    ''' </summary>
    Private Sub btnSmUseCardName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSmUseCardName.Click
        If txtSmCcnFirstName.Text.Trim.Length > 0 Or txtSmCcnLastName.Text.Trim.Length > 0 Then
            txtSmFirstName.Text = txtSmCcnFirstName.Text.Trim
            txtSmLastName.Text = txtSmCcnLastName.Text.Trim
        End If
    End Sub

    Private Sub mExistingBidder_ExitWithoutChanges() Handles mExistingBidder.ExitWithoutChanges
        SmResetStandardMode()
    End Sub

    ''' <summary>
    ''' Adding an amount re-runs the export before returning to standard mode, the same as after a
    ''' deletion.
    ''' </summary>
    Private Sub mExistingBidder_AmountAdded() Handles mExistingBidder.AmountAdded
        DAL.BidderOperations.ExportCardList()
        SmResetStandardMode()
    End Sub

    ''' <summary>
    ''' A new frmSetup opens modally each time, and only after the password form raises
    ''' CorrectPassword.
    ''' </summary>
    Private Sub mSetupPassword_CorrectPassword() Handles mSetupPassword.CorrectPassword
        mSetup = New frmSetup()
        mSetup.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Prepares the Am card panel. It unmasks and clears the card display, shows the panel with
    ''' focus on the card number, sets the button and step 4 text for the current qCheckMode, shows
    ''' or hides the address controls, and then calls AmResetAnywhereMode.
    ''' </summary>
    Private Sub AmSetupMode()
        'get rid of asterisks 9/23/11
        picAuctionCCType.Image = Nothing
        ' Assigning Nothing to a Char gives the null character, which turns off password masking
        ' on the text box.
        txtAmCCN.PasswordChar = Nothing

        pnlAmCardInfo.Visible = True
        txtAmCCN.Focus()

        lblAmStep1.Text = "Step 1: Collect the Purchaser's Credit Card Info"

        ' Only the two cash register modes change the button and step texts; any other mode keeps
        ' the texts the controls already had.
        Select Case DAL.SettingOperations.Settings.qCheckMode
            Case SettingOperations.qCheckModeEnum.CashRegisterMode
                btnAmStorePaymentInfo.Text = "Store Payment Info"
                lblAmButtonText.Visible = False
                lblAmStep4.Text = "Step 4: To Store the Attendee’s Payment Click: Store Payment Info"

            Case SettingOperations.qCheckModeEnum.CashRegisterLiveMode
                btnAmStorePaymentInfo.Text = "Process Charge"
                lblAmButtonText.Visible = False
                lblAmStep4.Text = "Step 4: To Process the Attendee’s Payment Info Click: Process Charge"

        End Select

        ' One setting drives all twelve address labels and inputs, so they are always shown or
        ' hidden together.
        LabelAm10.Visible = DAL.SettingOperations.Settings.ShowAddressInformation
        txtAmAddress1.Visible = DAL.SettingOperations.Settings.ShowAddressInformation
        LabelAm12.Visible = DAL.SettingOperations.Settings.ShowAddressInformation
        txtAmCity.Visible = DAL.SettingOperations.Settings.ShowAddressInformation
        LabelAm11.Visible = DAL.SettingOperations.Settings.ShowAddressInformation
        txtAmAddress2.Visible = DAL.SettingOperations.Settings.ShowAddressInformation
        LabelAm13.Visible = DAL.SettingOperations.Settings.ShowAddressInformation
        cboAmStates.Visible = DAL.SettingOperations.Settings.ShowAddressInformation
        LabelAm14.Visible = DAL.SettingOperations.Settings.ShowAddressInformation
        txtAmZip.Visible = DAL.SettingOperations.Settings.ShowAddressInformation
        LabelAm15.Visible = DAL.SettingOperations.Settings.ShowAddressInformation
        cboAmCountry.Visible = DAL.SettingOperations.Settings.ShowAddressInformation

        AmResetAnywhereMode()


    End Sub

    Private Sub rbAmCreditCard_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AmSetupMode()
    End Sub

    ''' <summary>
    ''' Checks the Am card panel before payment: a card number must be present, its type must not be
    ''' "INVALID" and must be accepted, a card last name must be given, and the amount must be above
    ''' zero. Each failure adds a line to Msg and turns its label red. All failures are shown
    ''' together in one message box, and the function returns False.
    ''' </summary>
    Private Function AmValidate() As Boolean
        Dim Msg As String = ""
        Dim CardValid As Boolean = True
        Dim tmpccType As String = ""
        Dim pmtValid As Boolean = True
        With mCurrentBidder
            Dim ccn As String = txtAmCCN.Text.Trim
            If txtAmCCN.Text.Length = 0 Then
                Msg += "Invalid Credit Card Expiration Month"
                lblAmCCN.ForeColor = Color.Red
                CardValid = False
            Else
                lblAmCCN.ForeColor = Color.Black
                CardValid = True
            End If
            lblAmCCN.ForeColor = Color.Black

            ' The type comes from the trimmed text and is written to lblSmCcnType, which turns red
            ' when the type is "INVALID".
            tmpccType = qCheck.CreditCard.DetermineCreditCardType(ccn)
            lblSmCcnType.Text = tmpccType
            If tmpccType = "INVALID" Then
                lblSmCcnType.ForeColor = Color.Red
                Msg += vbCrLf & "Invalid Credit Card"
                CardValid = False
            Else
                lblSmCcnType.ForeColor = Color.Black
            End If

            ' An unaccepted type also shows its own message box at once, before the combined
            ' message appears.
            If Not qCheck.DAL.CardOperations.CreditCardAccepted(tmpccType) Then
                Msg += vbCrLf & "Credit Card Type: " & tmpccType & " Is Not An Accepted Card"
                MsgBox("Credit Card Type: " & tmpccType & " Is Not An Accepted Card", MsgBoxStyle.Information, "Invalid Credit Card Type")
                lblAmCCN.ForeColor = Color.Red
                CardValid = False
            Else
                lblAmCCN.ForeColor = Color.Black
            End If

            If txtAmCardLastName.Text.Trim.Length = 0 Then
                Msg += vbCrLf & "Credit Card Last Name Required"
                LabelAm22.ForeColor = Color.Red
                CardValid = False
            Else
                LabelAm22.ForeColor = Color.Black
            End If

            ' A zero or negative amount also clears CardValid, so a valid card with an amount of 0
            ' still returns False and turns step 2 red.
            If numAmAmount.Value <= 0 Then
                Msg += vbCrLf & "Charge Amount Required"
                CardValid = False
                pmtValid = False
                lblAmStep2.ForeColor = Color.Red
            Else
                lblAmStep2.ForeColor = Color.Blue
            End If

            If CardValid Then
                Return True
            Else
                MessageBox.Show(Msg)
                Return False
            End If
        End With
    End Function
End Class
