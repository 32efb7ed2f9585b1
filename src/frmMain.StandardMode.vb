' Runs the main form's setup and its standard (auction) registration flow, as part of the partial
' class frmMain. SetupForm reads the stored qCheck mode and picks the layout: auction mode shows
' the standard panel and resets it, and the two cash register modes show the anytime panel
' instead. In the standard flow, a bidder is found by bid number or by last name and loaded into
' the fields by SmDisplayBidder. The bidder is then registered with card details or saved with
' status "NOQC" when no payment is given, and SmResetStandardMode puts the panel back into its
' search state. mCurrentBidder holds the row being edited across these steps, and the no-payment
' handler writes to it directly, so a bidder must be displayed before that button is used.
Imports qCheck.SettingOperations
Imports System.Text.RegularExpressions
Partial Public Class frmMain
    Inherits cBaseForm

#Region "Form Setup"

    Private Sub SetupForm()
        Me.Width = 1060
        Me.Height = 907

        ' Command-line runs skip all of the interactive layout below, including the window state,
        ' the next-bidder box, centring and initial focus.
        If mCommandLineMode <> CommandLineModeEnum.None Then
            SetupCommandLine()
            Return
        End If


        btnSmStartOver.Visible = False
        btnSmUseCardName.Visible = False
        ' Every value that follows comes from the stored settings, so running this method again
        ' after those settings change rebuilds the layout to match them.
        With DAL.SettingOperations.Settings
            Select Case CType(.qCheckMode, qCheckModeEnum)
                Case qCheckModeEnum.AuctionMode
                    ' Auction mode uses the standard panel. It moves the no-payment button into
                    ' the step 2 panel so that the button shows and hides with that step, then
                    ' resets the panel to its search state, which also puts focus in the bid
                    ' number box.
                    SetTemplateMode(frmMain.TemplateEnum.Template1)

                    pnlqCheckAnytime.Visible = False
                    pnlQcheckStandard.Dock = DockStyle.Fill
                    pnlQcheckStandard.Visible = True
                    btnSmNoPaymentInformation.Parent = pnlSmStep2
                    btnSmNoPaymentInformation.BringToFront()
                    SmResetStandardMode()
                Case qCheckModeEnum.CashRegisterMode
                    SetTemplateMode(frmMain.TemplateEnum.Template2)

                    ' Pending window messages are processed here so that the template change is
                    ' applied before the panels are swapped.
                    Application.DoEvents()
                    pnlIdStep2Header.Visible = False

                    pnlQcheckStandard.Visible = False
                    pnlqCheckAnytime.BringToFront()
                    pnlqCheckAnytime.Dock = DockStyle.Fill
                    pnlqCheckAnytime.Visible = True
                    AmSetupMode()
                ' Live mode uses the same panel setup as cash register mode. Only the template and
                ' the box that gets focus later differ.
                Case qCheckModeEnum.CashRegisterLiveMode
                    SetTemplateMode(frmMain.TemplateEnum.Template3)
                    Application.DoEvents()
                    pnlIdStep2Header.Visible = False

                    pnlQcheckStandard.Visible = False
                    pnlqCheckAnytime.BringToFront()
                    pnlqCheckAnytime.Dock = DockStyle.Fill
                    pnlqCheckAnytime.Visible = True
                    AmSetupMode()
            End Select

            If .MainScreenMaximized Then
                Me.WindowState = FormWindowState.Maximized

            Else
                Me.WindowState = FormWindowState.Normal
            End If

            ' The next-bidder box shows the stored AutoBidNumber. Several handlers below refresh
            ' it from settings after each save or start-over.
            If .MainScreenNextBidder Then
                txtmainNextBidder.Text = .AutoBidNumber
                Me.lblMainNextBidder.Visible = True
                txtmainNextBidder.Visible = True
            Else
                Me.lblMainNextBidder.Visible = False
                txtmainNextBidder.Visible = False
            End If

            Me.pnlSmAddressData.Visible = .ShowAddressInformation

            ' Focus is set only after pending messages run, so the target box is already visible.
            ' Auction mode is not handled here because SmResetStandardMode has already focused the
            ' bid number box.
            Application.DoEvents()

            Select Case CType(.qCheckMode, qCheckModeEnum)
                Case qCheckModeEnum.CashRegisterMode
                    txtAmCCN.Focus()

                Case qCheckModeEnum.CashRegisterLiveMode
                    txtIdCCN.Focus()
            End Select

        End With

        CenterToScreen() 'Center the form on the screen
    End Sub

    ''' <summary>
    ''' Searches the control tree depth first, checking each control before its children. It returns
    ''' the first control whose Focused flag is set, or Nothing when no control in the tree has
    ''' focus.
    ''' </summary>
    Private Function getfocusedcontrol(ByVal ctrl As Control.ControlCollection) As Control
        Dim cc As Control
        Dim myenum As IEnumerator
        myenum = ctrl.GetEnumerator()
        While (myenum.MoveNext())
            cc = CType(myenum.Current, Control)
            If (cc.Focused = True) Then
                Return cc
            End If
            ' A container without the focused control leaves the search to its later siblings.
            If (cc.Controls.Count > 0) Then
                Dim found As Control = getfocusedcontrol(cc.Controls)
                If found IsNot Nothing Then Return found
            End If
        End While
    End Function

#End Region 'Form Setup

#Region "Form Events"


    ''' <summary>
    ''' Opens a password form when a setup password is stored, and opens the setup form directly
    ''' when none is set. Both are modal, so the focus change below happens only after the dialog
    ''' closes.
    ''' </summary>
    Private Sub btnSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetup.Click
        setColorsToBlack()

        If DAL.SettingOperations.Settings.SetupPw.Length > 0 Then
            mSetupPassword = New frmPassword()
            mSetupPassword.ShowDialog(Me)
        Else
            mSetup = New frmSetup()
            mSetup.ShowDialog(Me)
        End If

        ' Auction mode returns focus to the bidder number box. Every other mode focuses txtAmCCN.
        Select Case DAL.SettingOperations.Settings.qCheckMode
            Case qCheckModeEnum.AuctionMode
                txtSmBidNo.Focus()
            Case Else
                txtAmCCN.Focus()
        End Select

    End Sub


    ''' <summary>
    ''' Runs when the setup form saves. It rebuilds the layout from the new settings and then
    ''' repaints the header and navigation areas with the stored background and header colours.
    ''' </summary>
    Private Sub mSetup_RecordSaved() Handles mSetup.RecordSaved
        SetupForm()
        With DAL.SettingOperations.Settings
            LabelSm1.BackColor = .BackgroundColor
            LabelSm1.ForeColor = .HeaderColor
            Me.BackColor = .BackgroundColor

            pnlNavLeft.BackColor = .BackgroundColor
            pnlLeftBottom.BackColor = .BackgroundColor
            pbHeaderLeft.BackColor = .BackgroundColor
            pbHeaderRight.BackColor = .BackgroundColor
        End With
    End Sub

    ''' <summary>
    ''' When automatic import is enabled, loads Bidderlist.csv from the application's startup folder
    ''' once the form first appears. A missing file is skipped silently, and a non-empty error
    ''' string from the import is shown to the user.
    ''' </summary>
    Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        If DAL.SettingOperations.Settings.AutomaticallyImportBidders Then
            Dim bidderImportFileName As String
            bidderImportFileName = Application.StartupPath & "\Bidderlist.csv"
            If System.IO.File.Exists(bidderImportFileName) Then
                Dim strError As String = DAL.BidderOperations.ImportBidders(bidderImportFileName, False, Me, False)
                If strError <> "" Then
                    MsgBox(strError)
                End If
            End If
        End If

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Choosing Cancel keeps the application running and only resets the colours. Choosing OK
        ' ends the whole application.
        If MsgBox("You Are About To Exit qCheck.", MsgBoxStyle.OkCancel, "Exit Utility?") = MsgBoxResult.Cancel Then
            setColorsToBlack()
        Else
            Application.Exit()
        End If
    End Sub

    Private Sub btnOpenBatchScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenBatchScreen.Click
        setColorsToBlack()
        ' Answering No does nothing. Only Yes opens the batch screen, as a modal dialog with no
        ' command-line mode and empty string arguments.
        If MsgBox("Does This Computer Have Access To The Internet?", MsgBoxStyle.YesNo, "Computer Has Internet Access?") = MsgBoxResult.No Then

        Else

            Dim frmBatchProcessingX As New frmBatchProcessing(CommandLineModeEnum.None, "", "")
            frmBatchProcessingX.ShowDialog(Me)
        End If

    End Sub

#End Region 'Form Events

#Region "qCheckStandardMode"

    ''' <summary>
    ''' A bid number of one or two characters is rejected outright. Three or more characters, or
    ''' none at all, fall through to the lookup.
    ''' </summary>
    Private Sub btnSmEnterBid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSmEnterBid.Click
        If txtSmBidNo.Text.Length <> 0 Then
            If txtSmBidNo.Text.Length < 3 Then
                MessageBox.Show("Your Bidder Number Must Contain 3 Digits.")
                Exit Sub
            End If
        End If

        Dim bidNo As Integer
        ' Text that does not parse, or that parses to zero, leaves bidNo at 0, so the box is
        ' cleared and the search uses the last name instead. For example, "007" parses to 7 and
        ' looks up bidder 7.
        Integer.TryParse(txtSmBidNo.Text, bidNo)
        If bidNo = 0 Then
            txtSmBidNo.Text = ""
        Else
            SmFindBidderByBidNo(bidNo)
            txtSmCCN.Focus()
            Exit Sub
        End If

        Dim LastName As String = txtSmSearchLastName.Text.Trim
        ' With neither a bid number nor a last name there is nothing to search, so the inputs stay
        ' enabled.
        If LastName.Length = 0 Then Exit Sub


        ' The search inputs are locked before the lookup. When no bidder matches,
        ' SmResetStandardMode unlocks them again.
        txtSmBidNo.Enabled = False
        txtSmOrderNumber.Enabled = False
        btnSmEnterBid.Enabled = False
        With DAL.BidderOperations
            Dim bidders As List(Of DataRow) = .GetBidders(LastName)
            If bidders.Count = 0 Then

                MsgBox("No bidders found with Last Name: " & LastName, MsgBoxStyle.Information, "No Bidder Found")

                SmResetStandardMode()
            Else
                ' Several matches open a modal picker built from the matching rows.
                mBidderSelect = New frmBidderSelect(bidders)
                mBidderSelect.ShowDialog(Me)
            End If
            txtSmCCN.Focus()
        End With

    End Sub

    ''' <summary>
    ''' Loads the bidder for a bid number. When no row matches, a blank row with an empty DBID is
    ''' shown, marking it as a new bidder. When exactly one row matches and it has no card, no check
    ''' account and no qCheck ID, it is shown directly. In every other case an existing-bidder
    ''' dialog lets the user choose.
    ''' </summary>
    Private Sub SmFindBidderByBidNo(ByVal BidNo As Integer)
        Dim Bidders As List(Of DataRow) = DAL.BidderOperations.GetBidders(BidNo)

        If Bidders.Count = 0 Then
            Dim NewBidder As DataRow = DAL.BidderOperations.NewBidder
            NewBidder("DBID") = Guid.Empty
            NewBidder("BidNum") = BidNo
            SmDisplayBidder(NewBidder)
            btnSmNoPaymentInformation.Visible = True

        Else
            ' Only the first row's status decides the button. When that status is "QC" the
            ' no-payment option is hidden.
            If Bidders(0)("Status") = "QC" Then
                btnSmNoPaymentInformation.Visible = False
            Else
                btnSmNoPaymentInformation.Visible = True
            End If
            If Bidders.Count = 1 Then
                If Bidders(0)("CCN").ToString = "" And Bidders(0)("CheckAccountNumber").ToString = "" And Bidders(0)("qCheckID").ToString = "" Then
                    mCurrentBidder = Bidders(0)
                    SmDisplayBidder(Bidders(0))
                    Exit Sub
                End If
            End If

            mExistingBidder = New frmExistingBidder(Bidders)
            mExistingBidder.ShowDialog(Me)
        End If


    End Sub

    ''' <summary>
    ''' Fills the standard-mode fields from a bidder row and locks the search inputs so that the
    ''' lookup cannot change while the bidder is being edited. When the row is Nothing, a blank new
    ''' bidder is built instead.
    ''' </summary>
    Private Sub SmDisplayBidder(ByRef bidder As DataRow)
        txtSmBidNo.Enabled = False
        txtSmOrderNumber.Enabled = False
        txtSmSearchLastName.Enabled = False
        btnSmEnterBid.Enabled = False

        mCurrentBidder = bidder
        If mCurrentBidder Is Nothing Then

            Dim myCsv As New CSVData
            myCsv.LoadCSV(DAL.GetInstallPath() & "\qCheck.DB", True)
            mCurrentBidder = DAL.BidderOperations.NoNulls(DAL.BidderOperations.NewBidder())
            mCurrentBidder("DBID") = Guid.Empty
        End If
        ' An empty DBID marks a row that is not yet stored, which is how both SmFindBidderByBidNo
        ' and the Nothing case above flag a new bidder.
        If mCurrentBidder("DBID").ToString = Guid.Empty.ToString Then
            lblNewBidder.Visible = True
        End If

        pnlSmqCheckBidderInfo.Visible = True
        pnlSmStep2.Visible = True
        pnlSmStep2Header.Visible = True
        pnlSmFooter.Visible = True
        btnSmStartOver.Visible = True
        btnSmUseCardName.Visible = True

        With mCurrentBidder
            ' A bid number of 0 leaves the bid number box as it is. For the text fields, each IIf
            ' test matches any column whose text is empty, which includes DBNull, and then uses a
            ' default. OrderNo defaults to 1.
            If .Item("BidNum") <> 0 Then txtSmBidNo.Text = .Item("BidNum")
            txtSmOrderNumber.Text = IIf(.Item("OrderNo").ToString = DBNull.Value.ToString, 1, .Item("OrderNo"))
            txtSmFirstName.Text = IIf(.Item("FirstName").ToString = DBNull.Value.ToString, "", .Item("FirstName"))
            txtSmLastName.Text = IIf(.Item("LastName").ToString = DBNull.Value.ToString, "", .Item("LastName"))

            txtSmPhone.Text = IIf(.Item("Phone").ToString = DBNull.Value.ToString, "", .Item("Phone"))
            txtSmEmail.Text = IIf(.Item("Email").ToString = DBNull.Value.ToString, "", .Item("Email"))

            txtSmTableHost.Text = IIf(.Item("TableHost").ToString = DBNull.Value.ToString, "", .Item("TableHost"))

            txtSmAddress1.Text = .Item("StreetAddress").ToString
            txtSmAddress2.Text = .Item("StreetAddress2").ToString
            txtSmCity.Text = .Item("City").ToString
            cboSmStates.Text = .Item("State").ToString
            txtSmZip.Text = .Item("Zipcode").ToString
            cboSmCountry.Text = .Item("Country").ToString
        End With

        With mCurrentBidder
            ' When a card is already stored, only its last four digits are shown and the card box
            ' is locked, so the stored number is not typed over.
            If .Item("CCN").ToString <> "" Then
                Me.txtSmCCN.Text = .Item("Last4").ToString
                txtSmCCN.Enabled = False
            End If

            Dim exp() As String = Nothing

            Try
                ' ExpDate is split on "/", so "05/31" gives month "05" and year "31". A value
                ' without a slash yields one part and leaves both expiry boxes unchanged.
                exp = .Item("ExpDate").ToString.Split("/"c)
            Catch
                'If we fail silently then its just that the expdate was not in the correct format or they didn't assign a value
            End Try

            If Not exp Is Nothing Then
                If exp.Length > 1 Then
                    cboSmCcnExpMonth.Text = exp(0)
                    cboSmCcnExpYear.Text = exp(1)
                End If
            End If

            txtSmCcnFirstName.Text = .Item("CardFName").ToString
            txtSmCcnLastName.Text = .Item("CardLName").ToString

        End With

        txtSmFirstName.Focus()
    End Sub

    ''' <summary>
    ''' Returns the standard panel to its search state. It unlocks the lookup inputs, hides the
    ''' bidder and step 2 panels, and drops mCurrentBidder, so the register and no-payment buttons
    ''' are hidden until a bidder is displayed again.
    ''' </summary>
    Private Sub SmResetStandardMode()
        picCashRegisterCCType.Image = Nothing
        picCashRegLiveCCType.Image = Nothing
        txtSmCCN.PasswordChar = ""
        txtSmBidNo.Enabled = True
        txtSmOrderNumber.Enabled = True
        txtSmSearchLastName.Enabled = True
        btnSmEnterBid.Enabled = True
        lblSmCcnType.Text = ""
        txtSmCCN.Enabled = True
        btnSmStartOver.Visible = False
        btnSmUseCardName.Visible = False

        pnlSmqCheckHeader.Visible = True
        pnlSmqCheckBidderInfo.Visible = False
        pnlSmStep2.Visible = False
        pnlSmStep2Header.Visible = False
        pnlSmFooter.Visible = False
        txtSmOrderNumber.Visible = False
        LabelSm4.Visible = False

        mCurrentBidder = Nothing

        ' The address panel's visibility is read from settings again here, because SmDisplayBidder
        ' and SetupForm do not change it.
        pnlSmAddressData.Visible = DAL.SettingOperations.Settings.ShowAddressInformation
        lblNewBidder.Visible = False
        ClearControls()
        txtSmBidNo.Focus()
    End Sub

    Private Sub txtSmPhone_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSmPhone.Leave
        phoneValidation(txtSmPhone, LabelSm7)
    End Sub

    ''' <summary>
    ''' Checks a phone box when leaving it. An empty box is accepted. Otherwise the text must be ten
    ''' digits, with optional brackets around the first three and an optional "-", "." or space
    ''' separator, as in "555.123.4567". A failed check shows a message, colours the label red and
    ''' returns focus to the box.
    ''' </summary>
    Sub phoneValidation(ByVal phonenumber As MaskedTextBox, ByVal Label As Label)
        If phonenumber.Text.Length <> 0 Then
            Dim RegexObj As New Regex("^\(?([0-9]{3})\)?[-. ]?([0-9]{3})[-. ]?([0-9]{4})$")
            If RegexObj.IsMatch(phonenumber.Text) Then
                Label.ForeColor = Color.Black
            Else
                MessageBox.Show("Invalid Phone Number")
                Label.ForeColor = Color.Red
                phonenumber.Focus()
            End If
        End If
    End Sub

    Private Sub txtAmPhone_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmPhone.Leave
        phoneValidation(txtAmPhone, LabelAm7)
    End Sub

    Private Sub btnSmStartOver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSmStartOver.Click

        ' Only a Yes answer clears the entered data. Both answers refresh the next-bidder box from
        ' settings.
        If MessageBox.Show("Warning: This will delete the entered Credit Card information." & vbCrLf & vbCrLf & "Do you wish to clear this information and start over?", "Start Over Confirmation", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            SmResetStandardMode()

            LabelSm4.Visible = False
            txtSmOrderNumber.Visible = False

            picCashRegisterCCType.Image = Nothing
            picCashRegLiveCCType.Image = Nothing
            txtSmCCN.PasswordChar = ""

            btnSmStartOver.Visible = False
            btnSmUseCardName.Visible = False

            txtmainNextBidder.Text = DAL.SettingOperations.Settings.AutoBidNumber
            setColorsToBlack()
        Else
            txtmainNextBidder.Text = DAL.SettingOperations.Settings.AutoBidNumber
        End If

    End Sub

    ''' <summary>
    ''' Saves the displayed bidder with status "NOQC" and no card details. When any card field
    ''' already has text, the user must confirm first, and the dialog's default button is No, so
    ''' pressing Enter keeps the data.
    ''' </summary>
    Private Sub btnSmNoPaymentInformation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSmNoPaymentInformation.Click
        'Ok, there is info.  Confirm that they want to clear this out
        If txtSmCCN.Text <> "" Or _
            txtSmCcnFirstName.Text <> "" Or _
            txtSmCcnLastName.Text <> "" Or _
            cboSmCcnExpMonth.Text <> "" Or _
            cboSmCcnExpYear.Text <> "" Then
            If MessageBox.Show("Warning: This will delete the entered payment information" & vbCrLf & "and mark the attendee as 'No Card Given'." & vbCrLf & vbCrLf & "Do you wish to continue?", "No Payment Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                Exit Sub
            Else
                ' The card fields are cleared before the status is set and the record is saved.
                clearCCInfo()
                mCurrentBidder.Item("Status") = "NOQC"

                SaveAttendeeToDatabase()
                txtmainNextBidder.Text = DAL.SettingOperations.Settings.AutoBidNumber
                picCashRegisterCCType.Image = Nothing
                picCashRegLiveCCType.Image = Nothing
                txtSmCCN.PasswordChar = ""
            End If
        Else
            mCurrentBidder.Item("Status") = "NOQC"
            SaveAttendeeToDatabase()
            txtmainNextBidder.Text = DAL.SettingOperations.Settings.AutoBidNumber
            picCashRegisterCCType.Image = Nothing
            picCashRegLiveCCType.Image = Nothing
            txtSmCCN.PasswordChar = ""

        End If

    End Sub

    ''' <summary>
    ''' Returns True when the first day of the month after the given month is later than now, and
    ''' False otherwise. For example, month 5 and year 2031 give 1 June 2031. A two-digit year is
    ''' taken as 20yy, so 31 means 2031. A month outside 1–12 makes the Date constructor throw.
    ''' </summary>
    Private Function ValidateCCMonthAndYearNotInPast(ByVal month As Integer, ByVal year As Integer) As Boolean
        ' Any other pair is checked against the current time, using the first day of the month
        ' after the expiry month.
        If month = 10 And year = 10 Then Return True 'special code for night of the event

        Dim dApparentExpDate As Date
        dApparentExpDate = DateAdd(DateInterval.Month, 1, New Date(If(year < 100, 2000 + year, year), month, 1))
        If DateTime.Compare(dApparentExpDate, DateTime.Now) > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' A record is saved only when all three checks pass: a card number, an expiry date that is not
    ''' in the past, and a cardholder last name. Each failing check turns its label red and adds a
    ''' line to one combined message.
    ''' </summary>
    Private Sub btnSmRegisterAttendee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSmRegisterAttendee.Click
        ' required fields
        ' -- credit card number
        ' -- expiration date month and year  -- (original requirement is changed to allow the merchant to swipe and not require total information entry
        ' -- credit card name on card -- last name... this now can be a single space
        Dim boolPayInfoValidated As Boolean = True
        Dim boolExpMonthYearFilledOut As Boolean
        Dim boolCCLastNameFilledOut As Boolean
        Dim ValidationMessage As String = ""
        Cursor.Current = Cursors.WaitCursor

        ' A blank cardholder first name, in both the anytime box and the standard box, is filled
        ' with a non-breaking space, so the field is not empty when the record is saved.
        If txtAmCardFirstName.Text = "" Then
            txtAmCardFirstName.Text = "" + ChrW(160)
        End If

        If txtSmCcnFirstName.Text = "" Then
            txtSmCcnFirstName.Text = "" + ChrW(160)
        End If

        If txtSmCCN.Text = "" Then
            ValidationMessage = ValidationMessage & "You must enter a credit card number."
            lblSmCCN.ForeColor = Color.Red
            boolPayInfoValidated = False
        Else
            lblSmCCN.ForeColor = Color.Black
        End If

        If cboSmCcnExpMonth.Text = "" Or cboSmCcnExpYear.Text = "" Then 'Ensure it is not empty
            ValidationMessage = ValidationMessage & vbCrLf & "You must enter an expiration date."
            LblSmCcnExpMonth.ForeColor = Color.Red
            boolExpMonthYearFilledOut = False
        ElseIf Not ValidateCCMonthAndYearNotInPast(Integer.Parse(cboSmCcnExpMonth.Text), Integer.Parse(cboSmCcnExpYear.Text)) Then 'but make sure that if it wasnt empty, it is valid meaning its not in the past
            ValidationMessage = ValidationMessage & vbCrLf & "The expiration date cannot be in the past."
            LblSmCcnExpMonth.ForeColor = Color.Red
            boolExpMonthYearFilledOut = False
        Else
            LblSmCcnExpMonth.ForeColor = Color.Black
            boolExpMonthYearFilledOut = True

        End If

        ' The last-name check only tests for empty text, so a single space passes.
        If txtSmCcnLastName.Text = "" Then
            ValidationMessage = ValidationMessage & vbCrLf & "You must enter a last name."
            LabelSm22.ForeColor = Color.Red
            boolCCLastNameFilledOut = False
        Else
            LabelSm22.ForeColor = Color.Black
            boolCCLastNameFilledOut = True
        End If

        If boolPayInfoValidated And boolExpMonthYearFilledOut And boolCCLastNameFilledOut Then
            ' After a successful save, the card-type images and the card box's password mask are
            ' cleared, and the next bidder number is re-read from settings.
            SaveAttendeeToDatabase()
            picCashRegisterCCType.Image = Nothing
            picCashRegLiveCCType.Image = Nothing
            txtSmCCN.PasswordChar = ""
            txtmainNextBidder.Text = DAL.SettingOperations.Settings.AutoBidNumber
        Else
            MessageBox.Show(ValidationMessage)
        End If
    End Sub

#End Region 'qCheckStandardMode


End Class
