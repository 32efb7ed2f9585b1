' Takes magnetic card reader input on the main registration form, and also handles form startup,
' colour templates and combo filling. A '%' key press puts the form into scanning mode. Later
' characters are buffered until the second '?' separator. The buffer is then parsed into the card
' number, expiry and name controls of the section chosen by the saved mode, and a timer is
' enabled. Load reads the command-line mode and loads settings, forcing Auction mode for two
' unattended commands, before setting up the form, filling combos and applying colours.
' SetTemplateMode colours the header panels and passes a colour to SetPanelColor, which recolours
' the remaining panels recursively.
Imports System.Reflection
Imports System.Resources
Imports System.Data.Sql
Imports Microsoft.Win32
Imports qCheck.SettingOperations

Partial Public Class frmMain
    Inherits cBaseForm

    ''' <summary>
    ''' Each child form is kept in a WithEvents field so handlers declared with Handles on its
    ''' events can attach. Of these, only mBidders is assigned here, with a fresh instance on every
    ''' Modify Bidders click.
    ''' </summary>
    Private WithEvents mSetup As frmSetup
    Private WithEvents mBidders As frmBidders
    Private WithEvents mBidderSelect As frmBidderSelect
    Private WithEvents mExistingBidder As frmExistingBidder
    Private WithEvents mBatchProcessing As frmBatchProcessing
    Private WithEvents mSetupPassword As frmPassword

#Region "Scanner Handlers"
    ''' <summary>
    ''' Saves the trimmed client code and password only when both boxes are non-empty. The emptiness
    ''' test uses the untrimmed text.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'save logon username and password
        If txtIdClientCode.Text <> "" And txtIdPassword.Text <> "" Then
            SaveClientCodeAndPasswordToIniFile(txtIdClientCode.Text.Trim, txtIdPassword.Text.Trim)
        End If
    End Sub

    ''' <summary>
    ''' This needs to be standard across all forms, for now just attach to the forms that have text boxes.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmMain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Holds the card type worked out from the parsed number, which picks the vendor picture.
        Dim ccType As String
        ' Read on every key press. It decides which section's controls receive the parsed track
        ' data.
        Dim qCheckMode = CType(DAL.SettingOperations.Settings.qCheckMode, SettingOperations.qCheckModeEnum)
        Try
            'from datalogic sheet
            '>> Option 1, Send Track 1, Track 2, and Track 3 | LineFeed -
            '%Track 1?Track 2?LineFeed
            '>> Option 2, Send Track 1, Track 2, and Track 3 | LineFeed -
            '%?Track 2?Track 3?LineFeed
            'begin code block
            If mbScanning = False Then
                ' Only '%' starts a scan. The count and buffer are reset so nothing from an
                ' earlier swipe is mixed in. The '%' itself then falls through to Case Else and
                ' becomes the first buffered character.
                If e.KeyChar = "%" Then
                    mScannerTrackCount = 0
                    mScannerString = ""
                    mbScanning = True
                End If
            End If
            If mbScanning = True Then

                ' The wait cursor stays on for every key press received while scanning.
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                ' Every scanned character, including '%' and '?', is marked handled so none of it
                ' is typed into the focused control.
                e.Handled = True
                Select Case e.KeyChar
                    Case "?"
                        ' The '?' separators are counted but never added to the buffer. Example:
                        ' keys %,A,B,?,C,? leave "%AB" with count 1, then "%ABC", and the second
                        ' '?' triggers parsing of "%ABC".
                        mScannerTrackCount += 1
                        ' The test is >= 2 and this handler never sets mbScanning back to False.
                        ' Any later '?' therefore parses the growing buffer again.
                        If mScannerTrackCount >= 2 Then

                            ' The same track data goes to different controls depending on mode.
                            ' Auction mode fills the Sm fields, and both cash register modes fill
                            ' the Am fields.
                            Select Case qCheckMode
                                Case SettingOperations.qCheckModeEnum.AuctionMode
                                    ' The number box is cleared before parsing. The card type
                                    ' below is read back from this box, so it reflects only this
                                    ' swipe.
                                    Me.txtSmCCN.Clear()
                                    ProcessTrackDataPlacedInTextBox(mScannerString, Me.txtSmCCN, Me.cboSmCcnExpMonth, Me.cboSmCcnExpYear, Me.txtSmCcnFirstName, Me.txtSmCcnLastName)
                                    ccType = CreditCard.DetermineCreditCardType(Me.txtSmCCN.Text)
                                    SetVendorPicture(ccType)
                                    ' Runs the month handler on the newly filled expiry combos
                                    ' with this section's error label, so a swiped expiry gets the
                                    ' same handling as a typed one.
                                    GenericMonth_LeaveHandler(cboSmCcnExpMonth, cboSmCcnExpYear, lblSmError)

                                ' Both cash register modes run identical steps on the Am controls.
                                ' Unlike Auction mode, they also move focus to the card number
                                ' box.
                                Case SettingOperations.qCheckModeEnum.CashRegisterMode
                                    Me.txtAmCCN.Clear()
                                    ProcessTrackDataPlacedInTextBox(mScannerString, Me.txtAmCCN, cboAmCcnExpMonth, cboAmCcnExpYear, txtAmCardFirstName, txtAmCardLastName)
                                    ccType = CreditCard.DetermineCreditCardType(txtAmCCN.Text)
                                    SetVendorPicture(ccType)
                                    Me.txtAmCCN.Focus()
                                    GenericMonth_LeaveHandler(cboAmCcnExpMonth, cboAmCcnExpYear, lblAmError)
                                Case SettingOperations.qCheckModeEnum.CashRegisterLiveMode
                                    Me.txtAmCCN.Clear()
                                    ProcessTrackDataPlacedInTextBox(mScannerString, Me.txtAmCCN, cboAmCcnExpMonth, cboAmCcnExpYear, txtAmCardFirstName, txtAmCardLastName)
                                    ccType = CreditCard.DetermineCreditCardType(txtAmCCN.Text)
                                    SetVendorPicture(ccType)
                                    Me.txtAmCCN.Focus()
                                    GenericMonth_LeaveHandler(cboAmCcnExpMonth, cboAmCcnExpYear, lblAmError)
                            End Select

                            ' Enabled only after a parse, never on the first '?'.
                            tmrTurnOffScanning.Enabled = True
                        End If
                    ' Every key other than '?' is appended, including the starting '%' and any
                    ' trailing control character the reader sends.
                    Case Else
                        Me.mScannerString &= e.KeyChar
                End Select
            Else
                ' Outside a scan, the normal cursor is restored and typed lowercase letters are
                ' changed to uppercase before the control receives them.
                System.Windows.Forms.Cursor.Current = Cursors.Default
                If Char.IsLower(e.KeyChar) Then
                    e.KeyChar = Char.ToUpper(e.KeyChar)
                End If
            End If
        Catch ex As Exception
            ' Errors are logged and swallowed. A scanned key has already been marked handled by
            ' this point.
            log(ex.Message)
        End Try
    End Sub


#End Region

#Region "Main Form Events"

    ''' <summary>
    ''' Only the first argument after the program path is checked. It is trimmed and upper-cased, so
    ''' "cmd=process-charges" also matches. No argument, or any other text, gives None.
    ''' </summary>
    Private Function GetCommandMode() As CommandLineModeEnum
        Try
            Dim commandLine() = System.Environment.GetCommandLineArgs()
            If commandLine.Length <= 1 Then
                Return CommandLineModeEnum.None
            End If
            Dim sArgument = commandLine(1).Trim.ToUpper()
            If sArgument = "CMD=GET-ALL-QID" Then
                Return CommandLineModeEnum.GetAllQcheckID
            End If
            If sArgument = "CMD=PROCESS-CHARGES" Then
                Return CommandLineModeEnum.ProcessCharges
            End If
            If sArgument = "CMD=GET-CCN-QID" Then
                Return CommandLineModeEnum.GetCcnQcheckIdMode
            End If
            Return CommandLineModeEnum.None
        Catch ex As Exception
            MsgBox("Invalid Command Arguments", MsgBoxStyle.Critical, "Ivalid Command Arguments")
            Me.Close()
        End Try
    End Function

    ''' <summary>
    ''' The name must match a full manifest resource name exactly, as listed by
    ''' GetListOfEmbeddedResources.
    ''' </summary>
    Public Function GetEmbeddedIcon(ByVal strName As String) As Icon
        Dim objIcon As Icon = Nothing

        Dim objAssembly As System.Reflection.Assembly
        objAssembly = System.Reflection.Assembly.GetExecutingAssembly()
        objIcon = New System.Drawing.Icon(objAssembly.GetManifestResourceStream(strName))

        Return objIcon
    End Function

    Public Function GetListOfEmbeddedResources() As Array

        Dim objAssembly As System.Reflection.Assembly
        objAssembly = System.Reflection.Assembly.GetExecutingAssembly()
        Return objAssembly.GetManifestResourceNames()

    End Function

    ''' <summary>
    ''' Enter acts as Tab to move to the next control. This is skipped while mbScanning is set,
    ''' which stays true after a swipe.
    ''' </summary>
    Private Sub frmMain_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Enter And Not mbScanning Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub frmMain_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
    End Sub

    ''' <summary>
    ''' The order matters. The command mode is read first because it decides the mode override.
    ''' Settings must load before anything reads them, and a failure exits the application.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Fixed window size, and the title carries the product version.
            Me.Size = New Size(924, 725)
            Me.Text = "qCheck Registration Utility, Version " & Application.ProductVersion
            mCommandLineMode = GetCommandMode()

            If DAL.SettingOperations.LoadGeneralSettings = False Then
                MsgBox("Application Settings Could Not Be Loaded", MsgBoxStyle.Exclamation, "Settings Could Not Be Loaded")
                Application.Exit()
                Exit Sub
            End If
            Console.WriteLine(DAL.SettingOperations.Settings.ACCEPTED)
            ' Both unattended modes force Auction mode whatever is saved, so the Sm controls are
            ' the ones used.
            If mCommandLineMode = CommandLineModeEnum.GetAllQcheckID Or mCommandLineMode = CommandLineModeEnum.ProcessCharges Then
                DAL.SettingOperations.Settings.qCheckMode = SettingOperations.qCheckModeEnum.AuctionMode
            End If

            Me.SetupForm()
            Me.LoadCombos()

            ' The Sm start-over and use-card-name buttons start hidden.
            Me.btnSmStartOver.Visible = False
            Me.btnSmUseCardName.Visible = False

            '********************************************************************************************************
            'apply colors to top nav menu
            With DAL.SettingOperations.Settings
                ' The header label, form and left navigation panels and pictures take the saved
                ' background colour; the header label's text takes the saved header colour.
                LabelSm1.BackColor = .BackgroundColor
                LabelSm1.ForeColor = .HeaderColor
                Me.BackColor = .BackgroundColor
                pnlNavLeft.BackColor = .BackgroundColor
                pnlLeftBottom.BackColor = .BackgroundColor
                pbHeaderLeft.BackColor = .BackgroundColor
                pbHeaderRight.BackColor = .BackgroundColor
            End With
            '********************************************************************************************************

        Catch ex As Exception
            ' Any startup error is logged, shown in full, and the form is closed.
            log(ex.Message.ToString)
            MsgBox(ex.ToString)
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Replaces this form with a new instance of the report form.  If we use .showdialog, then
    ''' we can only go back one step. If we hide this form and then wait for the report form to close
    ''' then we can keep opening / closing the report form and doing so many times, possibly bringing
    ''' on memory leakage.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnViewReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewReports.Click
        ' A new reports form is created on each click. It is shown modeless with this form as
        ' owner, so the main form stays usable.
        setColorsToBlack()
        Dim frmReport = New frmReports
        frmReport.Show(Me)
    End Sub

    Private Sub btnModifyBidders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifyBidders.Click
        ' A new bidders form is opened modally each time; this form waits until it closes.
        Me.setColorsToBlack()
        Me.mBidders = New frmBidders
        Me.mBidders.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Template1 and Template3 use a fixed header colour, while Template2 uses the saved background
    ''' colour. Only Template3 hides the batch button. All three give inner panels the saved inner
    ''' background colour.
    ''' </summary>
    Private Sub SetTemplateMode(ByVal mode As TemplateEnum)
        ' Names are separated by commas without spaces, because SetPanelColor splits on ',' only
        ' and then compares names case-insensitively.
        Dim PanelLeaveAlone As String = "pnlHeader,pnlNavLeft,pnlLeftBottom"
        Dim Color1 As String
        Dim Color2 As String
        With DAL.SettingOperations.Settings
            Select Case mode
                Case TemplateEnum.Template1
                    Color1 = "#00a0dc"
                    pnlHeader.BackColor = System.Drawing.ColorTranslator.FromHtml(Color1)
                    pnlNavLeft.BackColor = System.Drawing.ColorTranslator.FromHtml(Color1)
                    pnlLeftBottom.BackColor = System.Drawing.ColorTranslator.FromHtml(Color1)
                    btnOpenBatchScreen.Visible = True
                    Color2 = System.Drawing.ColorTranslator.ToHtml(.InnerBackgroundColor)
                Case TemplateEnum.Template2

                    Color1 = System.Drawing.ColorTranslator.ToHtml(.BackgroundColor)
                    pnlHeader.BackColor = System.Drawing.ColorTranslator.FromHtml(Color1)
                    pnlNavLeft.BackColor = System.Drawing.ColorTranslator.FromHtml(Color1)
                    pnlLeftBottom.BackColor = System.Drawing.ColorTranslator.FromHtml(Color1)
                    btnOpenBatchScreen.Visible = True
                    Color2 = System.Drawing.ColorTranslator.ToHtml(.InnerBackgroundColor)
                Case TemplateEnum.Template3
                    Color1 = "#00a0dc"
                    pnlHeader.BackColor = System.Drawing.ColorTranslator.FromHtml(Color1)
                    pnlNavLeft.BackColor = System.Drawing.ColorTranslator.FromHtml(Color1)
                    pnlLeftBottom.BackColor = System.Drawing.ColorTranslator.FromHtml(Color1)
                    btnOpenBatchScreen.Visible = False
                    Color2 = System.Drawing.ColorTranslator.ToHtml(.InnerBackgroundColor)
            End Select
            Me.Refresh()
        End With
        ' Only panels sitting directly on the form are passed in. Panels inside other container
        ' types are reached only through a parent panel.
        For Each Panel1 As Control In Me.Controls
            If TypeOf Panel1 Is Panel Then
                Dim p As Panel = CType(Panel1, Panel)
                SetPanelColor(p, PanelLeaveAlone, Color2)
            End If
        Next

    End Sub

    ''' <summary>
    ''' An excluded panel is skipped together with everything inside it. Example: "pnlNavLeft"
    ''' matches "PNLNAVLEFT", so neither it nor any panel nested in it is recoloured.
    ''' </summary>
    Private Sub SetPanelColor(ByVal pnl As Panel, ByVal ExcludePanels As String, ByVal sPanelColor As String)
        Dim bExcluded As Boolean
        Dim arrExclude() As String
        arrExclude = ExcludePanels.Split(","c)
        bExcluded = False
        For i As Integer = 0 To arrExclude.Length - 1
            If pnl.Name.ToUpper = arrExclude(i).ToUpper Then
                bExcluded = True
                Exit For
            End If
        Next
        If bExcluded = False Then
            pnl.BackColor = System.Drawing.ColorTranslator.FromHtml(sPanelColor)
            ' Recurses into child panels only, carrying the same exclusion list and colour down
            ' each level.
            For Each Panel1 As Object In pnl.Controls
                If TypeOf Panel1 Is Panel Then
                    Dim p As Panel = CType(Panel1, Panel)
                    SetPanelColor(p, ExcludePanels, sPanelColor)
                End If
            Next


        End If
    End Sub

#End Region

#Region "Enter Keypress"

    ''' <summary>
    ''' Fills the combo boxes.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadCombos()
        ' Both the Am and Sm sections get their own state and country lists, so either mode finds
        ' filled combos.
        cboAmStates.Load(LoadComboEnum.States)
        cboAmCountry.Load(LoadComboEnum.Countries)
        cboSmStates.Load(LoadComboEnum.States)
        cboSmCountry.Load(LoadComboEnum.Countries)
    End Sub

#End Region

End Class
