' Handles the screen that registers a bidder's card and gets a qCheckID, along with input helpers
' shared by the Sm, Am and Id card panels. The click handler runs IdValidate first. It then loads
' or creates mCurrentBidder and fills it from the Id panel, with the card number RSA-encrypted. It
' asks cEpn for a qCheckID, replaces the bidder's row in the qCheck.DB CSV file, exports, resets
' and closes the application. The other handlers mask card numbers, filter and check expiry, zip
' and state input, and copy card names into bidder names. A timer reformats the card number while
' mbScanning is False, and tmrTurnOffScanning sets it back to False.
Imports qCheck.DAL
Imports qCheck.DAL.BidderOperations

Partial Public Class frmMain
    Inherits cBaseForm

#Region " Enums and Properties "

    ''' <summary>
    ''' Values are explicit, so stored or compared numbers stay fixed even if the members are
    ''' reordered.
    ''' </summary>
    Public Enum CommandLineModeEnum
        None = 0
        GetCcnQcheckIdMode = 1
        ProcessCharges = 2
        GetAllQcheckID = 3
    End Enum

    ''' <summary>
    ''' Values run from 0 to 2 in declaration order.
    ''' </summary>
    Private Enum TemplateEnum
        Template1 = 0
        Template2 = 1
        Template3 = 2
    End Enum

#End Region

#Region "Id Mode "

    ''' <summary>
    ''' On success this saves the bidder row and exits the application. If GetQcheckID or the CSV
    ''' rewrite throws, it logs the error, shows the message and returns with the form still open,
    ''' so nothing is exported.
    ''' </summary>
    Private Sub btnIdGetqCheckID_Click(sender As System.Object, e As System.EventArgs) Handles btnIdGetqCheckID.Click
        Dim ccnCsv As New CSVData
        Dim ccn As String
        Dim rsaEncrypt As New RsaEncryption

        ' Later steps rely on IdValidate having checked the names and card, and on it having set
        ' lblIdCcnType, which is read back as CardType.
        If Not IdValidate() Then Exit Sub

        ccn = txtIdCCN.Text.Trim

        ' txtIdBidNo must hold a whole number, because Convert.ToInt32 throws on other text and
        ' this happens before any Try block.
        mCurrentBidder = DAL.BidderOperations.GetBidder(Convert.ToInt32(txtIdBidNo.Text))

        ' A bid number with no stored bidder gets a fresh record from NewBidder, and then
        ' RegisterAttendeeID runs.
        If mCurrentBidder Is Nothing Then
            mCurrentBidder = DAL.BidderOperations.NewBidder()

            RegisterAttendeeID()
        End If

        ' Built from the client code, the password and the SmsServer setting; it is used only to
        ' request the qCheckID.
        Dim ePn As New cEpn(txtIdClientCode.Text.Trim, txtIdPassword.Text.Trim, DAL.SettingOperations.Settings.SmsServer)

        ccnCsv.LoadCSV(GetInstallPath() + "\qCheck.DB", True)

        Dim dt As DataTable
        dt = ccnCsv.CSVDataSet.Tables(0)

        Dim pubkey As String
        ' The same settings key is used for both encryptions below.
        pubkey = CStr(My.MySettings.Default.Item("PublicKey"))

        ' A blank card first name becomes one space. That space is written to FirstName just
        ' below, and Trim turns it back into "" for CardFName.
        If txtIdCardFirstName.Text = "" Then txtIdCardFirstName.Text = " "

        With mCurrentBidder
            ' Column 2 is set to "1", the same value written to fields(2) in the saved row.
            mCurrentBidder.Item(2) = "1"

            ' FirstName, LastName, CCN, CardType and Status are cleared or set here and
            ' overwritten further down, so their final values come from the later assignments.
            .Item("FirstName") = txtIdCardFirstName.Text
            .Item("LastName") = txtIdCardLastName.Text.Trim
            .Item("Phone") = ""
            .Item("Email") = ""
            .Item("TableHost") = ""
            .Item("StreetAddress") = ""
            .Item("StreetAddress2") = ""
            .Item("City") = ""
            .Item("State") = ""
            .Item("Zipcode") = ""
            .Item("Country") = ""

            .Item("CCN") = ""
            .Item("Last4") = ""
            .Item("CardType") = ""
            .Item("Status") = ""

            ' The card number is kept only in encrypted form on the bidder; the plain digits stay
            ' in the local ccn.
            .Item("CCN") = rsaEncrypt.Encrypt(ccn, pubkey)

            Dim Last4 As String
            ' Padding keeps Substring from getting a negative start. For example,
            ' "4111111111111111" gives "1111", and a two-digit "12" becomes "0012" and gives
            ' "0012".
            Last4 = ccn.PadLeft(4, "0"c)

            .Item("Last4") = Last4.Substring(Last4.Length - 4, 4)
            .Item("CardType") = CreditCard.DetermineCreditCardType(ccn)
            ' Built from the combo text, for example month "3" and year "27" give "3/27". The
            ' leave handlers only show an error label and do not block this save.
            .Item("ExpDate") = cboIdCcnExpMonth.Text & "/" & cboIdCcnExpYear.Text
            .Item("CardFName") = txtIdCardFirstName.Text.Trim
            .Item("CardLName") = txtIdCardLastName.Text.Trim
            ' IdValidate filled lblIdCcnType from DetermineCreditCardType of the same trimmed
            ' number, so this normally gives the same code as the line above.
            .Item("CardType") = lblIdCcnType.Text

            .Item("CheckRoutingNumber") = ""
            .Item("CheckAccountNumber") = ""
            .Item("AccountNumberLast4") = ""
            .Item("CheckNumber") = ""
            .Item("CheckAccountFirstName") = ""
            .Item("CheckAccountLastName") = ""

            ' The bidder's own name fields replace the card names written earlier in this block.
            .Item("FirstName") = txtIdFirstName.Text.Trim
            .Item("LastName") = txtIdLastName.Text.Trim
            ' Status is "QC" before GetQcheckID runs, so the bidder passed to it already carries
            ' that status.
            .Item("Status") = "QC"

            Try
                ' Any exception here skips the CSV update and goes straight to the Catch.
                .Item("qCheckID") = ePn.GetQcheckID(mCurrentBidder)

                ' Holds 32 values, indexes 0 to 31. Rows.Add maps them by position, so their order
                ' must match the column order of the table loaded from qCheck.DB.
                Dim fields(31) As Object

                fields(0) = .Item("DBID")
                fields(1) = .Item("BidNum")
                fields(2) = "1"
                fields(3) = .Item("FirstName")
                fields(4) = .Item("LastName")
                fields(5) = .Item("qCheckID")
                fields(6) = .Item("CardType")
                fields(7) = .Item("Last4")
                fields(8) = .Item("ExpDate")
                fields(9) = .Item("Limit")
                fields(10) = .Item("Status")
                fields(11) = .Item("Amount")
                fields(12) = .Item("Result")
                fields(13) = .Item("CardLName")
                fields(14) = .Item("CardFName")
                fields(15) = .Item("StreetAddress")
                fields(16) = .Item("StreetAddress2")
                fields(17) = .Item("City")
                fields(18) = .Item("State")
                fields(19) = .Item("Zipcode")
                fields(20) = .Item("Country")
                fields(21) = .Item("Phone")
                fields(22) = .Item("Email")
                fields(23) = .Item("CheckRoutingNumber")
                fields(24) = .Item("AccountNumberLast4")
                fields(25) = .Item("CheckNumber")
                fields(26) = rsaEncrypt.Encrypt(CStr(.Item("CCN")), pubkey)
                fields(27) = .Item("CheckAccountNumber")
                fields(28) = .Item("CheckAccountFirstName")
                fields(29) = .Item("CheckAccountLastName")
                fields(30) = .Item("TableHost")
                fields(31) = .Item("ErrorMessage")

                ' The file is loaded again here, separately from ccnCsv, so the save writes this
                ' copy.
                Dim csvDt As New CSVData
                csvDt.LoadCSV(GetInstallPath() + "\qCheck.DB", True)

                ' A row whose first column equals the bidder's DBID is removed, the new row is
                ' appended, and the file is saved. If no row matches, nothing is written here.
                For i = 0 To csvDt.CSVDataSet.Tables(0).Rows.Count - 1
                    If (csvDt.CSVDataSet.Tables(0).Rows(i).Item(0) = fields(0)) Then
                        csvDt.CSVDataSet.Tables(0).Rows.Remove(csvDt.CSVDataSet.Tables(0).Rows(i))
                        csvDt.CSVDataSet.Tables(0).Rows.Add(fields)
                        csvDt.CSVDataSet.AcceptChanges()
                        csvDt.SaveAsCSV(GetInstallPath() + "\qCheck.DB")
                    End If
                Next

                ' The app closes only after the reset below, once the With block ends.
                MsgBox("qCheckID Created Successfully." & vbNewLine & vbNewLine & "The application will now close.", MsgBoxStyle.Information, "Create qCheckID Success")
            Catch ex As Exception
                ' Returning here skips the export, the reset and the exit, so the entered data
                ' stays on screen for another try.
                log(ex.Message.ToString)

                MsgBox(ex.Message)

                Exit Sub
            End Try

            ' New bidders get their Guid, bid number and defaults only after the CSV write. These
            ' values reach storage through ExportCardList.
            If .Item("DBID").ToString() = Guid.Empty.ToString() Then
                .Item("DBID") = System.Guid.NewGuid()
                .Item("BidNum") = DAL.BidderOperations.GetNextBidNumber()
                .Item("OrderNo") = 1
                .Item("Limit") = 0
                .Item("Result") = ""
            End If
        End With

        ' This writes all registered bidders to the DB.
        DAL.BidderOperations.ExportCardList()

        ' Resets text boxes on screen.
        IdModeReset(txtIdClientCode.Text, txtIdPassword.Text, DAL.SettingOperations.Settings.SmsServer)

        ' One successful registration ends the application.
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Sets the same logo on three picture boxes. Any other code, including "" or "INVALID", clears
    ''' all three, and RespondToFormatTick relies on this for modes with no card box.
    ''' </summary>
    Private Sub SetVendorPicture(ByVal cardvendor As String)
        Select Case cardvendor
            Case "MC"
                picAuctionCCType.Image = My.Resources.MC
                picCashRegisterCCType.Image = My.Resources.MC
                picCashRegLiveCCType.Image = My.Resources.MC
            Case "VISA"
                picAuctionCCType.Image = My.Resources.VISA
                picCashRegisterCCType.Image = My.Resources.VISA
                picCashRegLiveCCType.Image = My.Resources.VISA
            Case "AMEX"
                picAuctionCCType.Image = My.Resources.Amex
                picCashRegisterCCType.Image = My.Resources.Amex
                picCashRegLiveCCType.Image = My.Resources.Amex
            Case "DSC"
                picAuctionCCType.Image = My.Resources.Discover
                picCashRegisterCCType.Image = My.Resources.Discover
                picCashRegLiveCCType.Image = My.Resources.Discover
            Case Else
                picAuctionCCType.Image = Nothing
                picCashRegisterCCType.Image = Nothing
                picCashRegLiveCCType.Image = Nothing
        End Select
    End Sub

    ''' <summary>
    ''' Clears the logos, unmasks the card box, empties the Id panel and offers the next bid number.
    ''' Focus goes to txtAmCCN.
    ''' </summary>
    Private Sub IdModeReset(ByVal ClientCode As String, ByVal Pw As String, ByVal ServerIp As String)
        picAuctionCCType.Image = Nothing
        picCashRegisterCCType.Image = Nothing
        picCashRegLiveCCType.Image = Nothing
        ' A PasswordChar of Nothing is Chr(0), which shows the text without masking.
        txtIdCCN.PasswordChar = Nothing
        ClearControls(pnlqCheckIdMode)
        txtIdBidNo.Text = DAL.BidderOperations.GetNextBidNumber()
        txtAmCCN.Focus()
    End Sub

    ''' <summary>
    ''' Checks run in order. The first one that fails shows its message, focuses its field and
    ''' returns False. As a side effect, the type label's text and colour are set whenever a card
    ''' number is present.
    ''' </summary>
    Private Function IdValidate() As Boolean
        If txtIdLastName.Text.Trim.Length = 0 Then
            MsgBox("Last Name Required", MsgBoxStyle.Information, "Last Name Required")
            txtIdLastName.Focus()
            Return False
        End If

        Dim ccn As String
        Dim ccnType As String

        ccn = txtIdCCN.Text.Trim

        If ccn.Length = 0 Then
            MsgBox("Credit Card Or E-Check Information Required")
            txtIdCCN.Focus()
            Return False
        End If

        ' The returned code is shown in the label and is also the key checked against the accepted
        ' card list.
        ccnType = CreditCard.DetermineCreditCardType(ccn)

        lblIdCcnType.Text = ccnType

        If ccnType = "INVALID" Then
            lblIdCcnType.ForeColor = Color.Red

            MsgBox("Invalid Credit Card", MsgBoxStyle.Information, "Invalid Credit Card")

            txtIdCCN.Focus()

            Return False
        Else
            lblIdCcnType.ForeColor = Color.Black
        End If

        ' Verify ccn is an accepted type.
        If (DAL.CardOperations.CreditCardAccepted(ccnType) = False) Then
            MsgBox("Credit Card Type: " + ccnType + " Is Not An Accepted Card", MsgBoxStyle.Information, "Invalid Credit Card Type")
            txtIdCCN.Focus()
            Return False
        End If

        ' Only the card last name is required; a blank card first name is handled by the click
        ' handler.
        If txtIdCardLastName.Text.Trim.Length = 0 Then
            MsgBox("Credit Card Last Name Required", MsgBoxStyle.Information, "Credit Card Name Required")
            txtIdCardLastName.Focus()
            Return False
        End If

        Return True
    End Function

#End Region

    ''' <summary>
    ''' Used for the Id, Am and Sm panels. The label is cleared at the start, so an earlier error
    ''' disappears once the input becomes valid.
    ''' </summary>
    Private Sub GenericYear_LeaveHandler(ByVal textBox As TextBox, _
                                         ByVal monthTextBox As TextBox, _
                                         ByVal lblForErrorMessage As Label)
        lblForErrorMessage.Text = ""
        lblForErrorMessage.Visible = False

        ' An empty year leaves the label hidden and skips the expiry check.
        If textBox.Text.Length = 0 Then Exit Sub

        ' A year or month that does not validate is shown in the label instead of being thrown.
        Try
            CreditCard.ValidateCCYear(textBox.Text)

            'Checking if enter month and make sure the year is not expired
            If monthTextBox.Text.Length > 0 Then
                ' Month text such as "13" or "ab" makes Parse or the Date constructor throw, and
                ' the Catch shows that exception's message in the label.
                Dim expDate As Date
                ' Expects a two-digit year, so "27" becomes 2027 and month "3" gives 1 March 2027.
                ' A card stays valid to the end of its expiry month, so it counts as expired from
                ' the 1st of the month after.
                expDate = New Date(2000 + Int32.Parse(textBox.Text), Int32.Parse(monthTextBox.Text), 1)

                ' Example: month "3" and year "27" give 1 April 2027 after AddMonths(1), so the
                ' card shows as expired from midnight on 1 April 2027 local time.
                If expDate.AddMonths(1) <= Date.Now Then
                    lblForErrorMessage.Text = "Expired credit card"
                    lblForErrorMessage.Visible = True
                End If
            End If
        Catch ex As Exception
            lblForErrorMessage.Text = ex.Message
            lblForErrorMessage.Visible = True
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the year handler with the roles of the two boxes swapped. It validates the month
    ''' first and then checks expiry if a year has been entered.
    ''' </summary>
    Private Sub GenericMonth_LeaveHandler(ByVal textBox As TextBox, _
                                          ByVal yearTextBox As TextBox, _
                                          ByVal lblForErrorMessage As Label)
        lblForErrorMessage.Text = ""
        lblForErrorMessage.Visible = False

        If textBox.Text.Length = 0 Then Exit Sub

        Try
            ' A bad month throws here, and the Catch shows the message in the label.
            CreditCard.ValidateCCMonth(textBox.Text)

            'Checking if enter year and make sure the month is not expired
            If yearTextBox.Text.Length > 0 Then
                Dim expDate As Date
                ' Same rule as the year handler. The year is taken as 20yy and the end of the
                ' month is compared with now.
                expDate = New Date(2000 + Int32.Parse(yearTextBox.Text), Int32.Parse(textBox.Text), 1)

                ' The comparison uses local time, the same as in the year handler.
                If expDate.AddMonths(1) <= Date.Now Then
                    lblForErrorMessage.Text = "Expired credit card"
                    lblForErrorMessage.Visible = True
                End If
            End If
        Catch ex As Exception
            lblForErrorMessage.Text = ex.Message
            lblForErrorMessage.Visible = True
        End Try
    End Sub

    ''' <summary>
    ''' The number is readable only while the box has focus; the Leave handler masks it again.
    ''' </summary>
    Private Sub GenericCCN_EnterHandler(ByVal textBox As TextBox)
        textBox.PasswordChar = Nothing
    End Sub

    Private Sub GenericCCN_LeaveHandler(ByVal textBox As TextBox)
        ' Masks every character with an asterisk once focus leaves the box.
        textBox.PasswordChar = "*"
        Exit Sub
    End Sub

    ''' <summary>
    ''' Clearing the flag stops copying after the user leaves the box. Later edits to the card first
    ''' name then reach txtSmFirstName only if it is empty.
    ''' </summary>
    Private Sub txtSmCcnFirstName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSmCcnFirstName.LostFocus
        mbFirstNameCopied = False
    End Sub
    Private Sub txtSmCcnFirstName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSmCcnFirstName.TextChanged
        ' Copies while the bidder first name is empty or still holds an earlier copy. For example,
        ' typing "J" then "Jo" copies both times because the flag becomes True after the first
        ' copy.
        If txtSmFirstName.Text = "" Or mbFirstNameCopied = True Then
            If Len(txtSmCcnFirstName.Text) > 0 Then
                txtSmFirstName.Text = txtSmCcnFirstName.Text
                mbFirstNameCopied = True
            End If

        End If
    End Sub
    ''' <summary>
    ''' Ends automatic copying of the last name once the card last-name box loses focus.
    ''' </summary>
    Private Sub txtSmCcnLastName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSmCcnLastName.LostFocus
        mbLastNameCopied = False
    End Sub

    Private Sub txtSmCcnLastName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSmCcnLastName.TextChanged
        ' Same copy rule as the first name, controlled by mbLastNameCopied.
        If txtSmLastName.Text = "" Or mbLastNameCopied = True Then
            If Len(txtSmCcnLastName.Text) > 0 Then
                txtSmLastName.Text = txtSmCcnLastName.Text
                mbLastNameCopied = True
            End If

        End If

    End Sub
    ''' <summary>
    ''' Lets through digits, '-', ':', space and Backspace. Any other key is marked handled and is
    ''' not inserted. InStr is 1-based and returns 0 when the key is not in the list.
    ''' </summary>
    Private Sub cboSmCcnExpMonth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSmCcnExpMonth.KeyPress
        Dim strValidChars As String
        strValidChars = "0123456789-: "
        If e.KeyChar <> ChrW(Keys.Back) Then
            If InStr(strValidChars, e.KeyChar.ToString) = 0 Then
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same key filter as the Sm month combo.
    ''' </summary>
    Private Sub cboSmCcnExpYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSmCcnExpYear.KeyPress
        Dim strValidChars As String
        strValidChars = "0123456789-: "
        If e.KeyChar <> ChrW(Keys.Back) Then
            If InStr(strValidChars, e.KeyChar.ToString) = 0 Then
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same key filter, applied to the Am year combo.
    ''' </summary>
    Private Sub cboAmCcnExpYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboAmCcnExpYear.KeyPress
        Dim strValidChars As String
        strValidChars = "0123456789-: "
        If e.KeyChar <> ChrW(Keys.Back) Then
            If InStr(strValidChars, e.KeyChar.ToString) = 0 Then
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same key filter, applied to the Am month combo.
    ''' </summary>
    Private Sub cboAmCcnExpMonth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboAmCcnExpMonth.KeyPress
        Dim strValidChars As String
        strValidChars = "0123456789-: "
        If e.KeyChar <> ChrW(Keys.Back) Then
            If InStr(strValidChars, e.KeyChar.ToString) = 0 Then
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same key filter, applied to the Id month combo.
    ''' </summary>
    Private Sub cboIdCcnExpMonth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboIdCcnExpMonth.KeyPress
        Dim strValidChars As String
        strValidChars = "0123456789-: "
        If e.KeyChar <> ChrW(Keys.Back) Then
            If InStr(strValidChars, e.KeyChar.ToString) = 0 Then
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same key filter, applied to the Id year combo.
    ''' </summary>
    Private Sub cboIdCcnExpYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboIdCcnExpYear.KeyPress
        Dim strValidChars As String
        strValidChars = "0123456789-: "
        If e.KeyChar <> ChrW(Keys.Back) Then
            If InStr(strValidChars, e.KeyChar.ToString) = 0 Then
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Accepts empty text, 5 characters, 9 characters without a hyphen, or text whose part from the
    ''' hyphen onward is 5 characters long. For example, "12345-6789" gives "-6789", which passes,
    ''' and "12345-67" gives "-67", which fails. Only lengths are checked, not the characters
    ''' themselves.
    ''' </summary>
    Public Sub validateZip(ByVal zipBox As TextBox, ByVal Label As Label)
        ' IndexOf returns -1 when there is no hyphen, but the value is used only in the branch
        ' where a hyphen is present.
        Dim indexHyphen As Short = zipBox.Text.IndexOf("-")
        Dim lengthZip As Short = zipBox.Text.Length
        Dim extractZipcode As String
        Dim message As String = "Invalid Zip Code"
        If zipBox.Text.Length = 0 Then
            'Do nothing
        ElseIf zipBox.Text.Length = 5 Then
            Label.ForeColor = Color.Black
        ElseIf zipBox.Text.Length > 5 Then
            If zipBox.Text.Contains("-") Then
                extractZipcode = zipBox.Text.Substring(indexHyphen, lengthZip - indexHyphen)
                If extractZipcode.Length <> 5 Then
                    Label.ForeColor = Color.Red
                    MessageBox.Show(message)
                    zipBox.Focus()
                Else
                    Label.ForeColor = Color.Black
                End If

            Else

                If lengthZip = 9 Then
                    Label.ForeColor = Color.Black
                Else

                    Label.ForeColor = Color.Red
                    MessageBox.Show(message)
                    zipBox.Focus()
                End If
            End If

        Else
            ' Fewer than 5 characters is always rejected. The label turns red, a message is shown
            ' and focus returns to the box.
            Label.ForeColor = Color.Red
            MessageBox.Show(message)
            zipBox.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Acts only in CashRegisterLiveMode. A Result of "SUCCESS" shows success, and any ErrorMessage
    ''' except the ACH setup text shows a decline; that ACH text shows nothing. mCurrentBidder must
    ''' be set before this is called.
    ''' </summary>
    Public Sub confirmationCharge()
        With DAL.SettingOperations.Settings
            Select Case .qCheckMode
                Case SettingOperations.qCheckModeEnum.CashRegisterLiveMode
                    If mCurrentBidder("Result") = "SUCCESS" Then
                        Dim result As Integer = MessageBox.Show("Payment Has Been Processed Successfully", "Success", MessageBoxButtons.OK)
                        If result = DialogResult.OK Then
                            Exit Sub
                        End If
                    ElseIf mCurrentBidder("ErrorMessage") <> "ACH Account may not be setup" Then
                        Dim result As Integer = MessageBox.Show("Payment Has Been Declined ", "Declined", MessageBoxButtons.OK)
                        If result = DialogResult.OK Then
                            Exit Sub
                        End If
                    Else
                        Exit Sub

                    End If

            End Select
        End With
    End Sub
    ''' <summary>
    ''' Sets the listed Sm and Am labels back to black, and lblAmStep2 to blue.
    ''' </summary>
    Public Sub setColorsToBlack()
        lblSmCCN.ForeColor = Color.Black
        LblSmCcnExpMonth.ForeColor = Color.Black
        LabelSm22.ForeColor = Color.Black
        LabelSm6.ForeColor = Color.Black
        LabelSm14.ForeColor = Color.Black
        LabelSm7.ForeColor = Color.Black


        LabelAm19.ForeColor = Color.Black
        LabelAm22.ForeColor = Color.Black
        LabelAm14.ForeColor = Color.Black
        LabelAm7.ForeColor = Color.Black
        lblAmCCN.ForeColor = Color.Black
        LabelAm19.ForeColor = Color.Black
        LabelAm23.ForeColor = Color.Black
        LabelAm22.ForeColor = Color.Black
        lblAmStep2.ForeColor = Color.Blue

    End Sub
    ''' <summary>
    ''' Clears only the Sm card fields; the bidder name boxes keep their text. Emptying the card
    ''' name boxes raises TextChanged, but empty text copies nothing.
    ''' </summary>
    Public Sub clearCCInfo()
        txtSmCCN.Text = ""
        txtSmCcnFirstName.Text = ""
        txtSmCcnLastName.Text = ""
        cboSmCcnExpMonth.Text = ""
        cboSmCcnExpYear.Text = ""


    End Sub
    ''' <summary>
    ''' Example: "N1Y" becomes "NY" with the caret at 2. The letters array keeps its original
    ''' length, so the loop index still lines up after Text is rewritten.
    ''' </summary>
    Public Sub validateState(ByVal control As ComboBox)
        Dim stateText As String
        stateText = control.Text
        ' Non-letters are marked with the null character, which is left out of the text, and the
        ' caret goes back to the end of what remains.
        Dim letters() As Char = CType(stateText, Char())
        'validate state is an abbreviation of letters only
        Dim a As Integer
        For a = 0 To letters.Length - 1
            If Char.IsLetter(letters(a)) = False Then
                letters(a) = Nothing
                control.Text = New String(letters).Replace(vbNullChar, "")
                control.SelectionStart = control.Text.Length
            End If
        Next

    End Sub
    ''' <summary>
    ''' Filters out non-letters each time the user edits the Sm state box.
    ''' </summary>
    Private Sub cboSmStates_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSmStates.TextUpdate
        validateState(cboSmStates)

    End Sub
    ''' <summary>
    ''' Same filtering for the Am state box.
    ''' </summary>
    Private Sub cboAmStates_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAmStates.TextUpdate
        validateState(cboAmStates)

    End Sub
    ''' <summary>
    ''' Splits raw card reader text into expiry, name and number, writing the formatted number last.
    ''' If CreditCard's constructor throws, no box changes and the error is only logged.
    ''' </summary>
    Private Sub ProcessTrackDataPlacedInTextBox(ByVal rawCreditCardString As String, _
                                                ByVal creditCardTextbox As TextBox, _
                                                ByVal expDateMonthTextBox As TextBox, _
                                                ByVal expDateYearTextBox As TextBox, _
                                                ByVal firstNameTextBox As TextBox, _
                                                ByVal lastNameTextBox As TextBox)
        Try
            Dim ccnInfo As New CreditCard(rawCreditCardString)

            expDateMonthTextBox.Text = ccnInfo.CardExpirationMonth
            expDateYearTextBox.Text = ccnInfo.CardExpirationYear
            firstNameTextBox.Text = ccnInfo.CardFirstName
            lastNameTextBox.Text = ccnInfo.CardLastName
            creditCardTextbox.Text = CreditCard.FormatCreditCard(ccnInfo.CardNumber)

        Catch ex As Exception
            log(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Nothing happens while mbScanning is True; tmrTurnOffScanning clears that flag. AuctionMode
    ''' formats txtSmCCN, and both cash register modes format txtAmCCN.
    ''' </summary>
    Private Sub RespondToFormatTick()
        If Not mbScanning Then
            Dim qCheckMode As SettingOperations.qCheckModeEnum = DAL.SettingOperations.Settings.qCheckMode
            Dim ccType As String = ""

            Try
                Select Case qCheckMode
                    Case SettingOperations.qCheckModeEnum.AuctionMode
                        ' Text already grouped is left alone, so a caret or selection placed in it
                        ' stays where the user put it.
                        If txtSmCCN.Text <> CreditCard.FormatCreditCard(txtSmCCN.Text) Then
                            txtSmCCN.Text = CreditCard.FormatCreditCard(txtSmCCN.Text)
                            ' After reformatting, the caret moves to the end so typing continues
                            ' after the inserted grouping.
                            txtSmCCN.Select(txtSmCCN.Text.Length, 0)
                        End If
                        ccType = CreditCard.DetermineCreditCardType(txtSmCCN.Text)
                    Case SettingOperations.qCheckModeEnum.CashRegisterMode
                        If txtAmCCN.Text <> CreditCard.FormatCreditCard(txtAmCCN.Text) Then
                            txtAmCCN.Text = CreditCard.FormatCreditCard(txtAmCCN.Text)
                            txtAmCCN.Select(txtAmCCN.Text.Length, 0)
                        End If
                        ccType = CreditCard.DetermineCreditCardType(txtAmCCN.Text)
                    Case SettingOperations.qCheckModeEnum.CashRegisterLiveMode
                        If txtAmCCN.Text <> CreditCard.FormatCreditCard(txtAmCCN.Text) Then
                            txtAmCCN.Text = CreditCard.FormatCreditCard(txtAmCCN.Text)
                            txtAmCCN.Select(txtAmCCN.Text.Length, 0)
                        End If
                        ccType = CreditCard.DetermineCreditCardType(txtAmCCN.Text)
                End Select

                ' In any other mode ccType stays "", so the logos are cleared.
                SetVendorPicture(ccType)

            Catch ex As Exception
                log(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Each tick reformats the card box of the current mode and refreshes its logo.
    ''' </summary>
    Private Sub tmrFormattingCCNumber_Tick(sender As System.Object, e As System.EventArgs) Handles tmrFormattingCCNumber.Tick
        RespondToFormatTick()
    End Sub

    ''' <summary>
    ''' The Id panel reports expiry problems in lblIdError.
    ''' </summary>
    Private Sub cboIdCcnExpMonth_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboIdCcnExpMonth.Leave
        GenericMonth_LeaveHandler(cboIdCcnExpMonth, cboIdCcnExpYear, lblIdError)
    End Sub

    Private Sub cboIdCcnExpYear_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboIdCcnExpYear.Leave
        GenericYear_LeaveHandler(cboIdCcnExpYear, cboIdCcnExpMonth, lblIdError)
    End Sub

    ''' <summary>
    ''' The Am panel reports expiry problems in lblAmError.
    ''' </summary>
    Private Sub cboAmCcnExpMonth_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAmCcnExpMonth.Leave
        GenericMonth_LeaveHandler(cboAmCcnExpMonth, cboAmCcnExpYear, lblAmError)
    End Sub

    Private Sub cboAmCcnExpYear_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAmCcnExpYear.Leave
        GenericYear_LeaveHandler(cboAmCcnExpYear, cboAmCcnExpMonth, lblAmError)
    End Sub

    ''' <summary>
    ''' The Sm panel reports expiry problems in lblSmError.
    ''' </summary>
    Private Sub cboSmCcnExpMonth_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSmCcnExpMonth.Leave
        GenericMonth_LeaveHandler(cboSmCcnExpMonth, cboSmCcnExpYear, lblSmError)
    End Sub

    Private Sub cboSmCcnExpYear_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSmCcnExpYear.Leave
        GenericYear_LeaveHandler(cboSmCcnExpYear, cboSmCcnExpMonth, lblSmError)
    End Sub

    ''' <summary>
    ''' Unmasks the Am card number while the user edits it.
    ''' </summary>
    Private Sub txtAmCCN_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmCCN.Enter
        GenericCCN_EnterHandler(txtAmCCN)
    End Sub

    Private Sub txtIdCCN_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIdCCN.Enter
        GenericCCN_EnterHandler(txtIdCCN)
    End Sub

    Private Sub txtSmCCN_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSmCCN.Enter
        GenericCCN_EnterHandler(txtSmCCN)
    End Sub

    ''' <summary>
    ''' Masks the Am card number again when focus leaves.
    ''' </summary>
    Private Sub txtAmCCN_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmCCN.Leave
        GenericCCN_LeaveHandler(txtAmCCN)
    End Sub

    Private Sub txtIdCCN_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIdCCN.Leave
        GenericCCN_LeaveHandler(txtIdCCN)
    End Sub

    Private Sub txtSmCCN_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSmCCN.Leave
        GenericCCN_LeaveHandler(txtSmCCN)
    End Sub

    ''' <summary>
    ''' Fires once, because it disables itself. It ends scanning and empties the track count and the
    ''' buffer, so the next formatting tick works on the box again.
    ''' </summary>
    Private Sub tmrTurnOffScanning_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrTurnOffScanning.Tick

        tmrTurnOffScanning.Enabled = False
        mbScanning = False
        mScannerTrackCount = 0
        mScannerString = ""

    End Sub
End Class
