' Edits and saves the program's general settings and runs bidder data upkeep from one dialog.
' frmSetup_Load fills the controls from the shared DAL.SettingOperations.Settings object and the
' card lists, and builds the import/export context menu. btnSave_Click and Button1_Click copy the
' controls back into that same object and call SaveGeneralSettings. Picked colors live only in the
' color dialog components until a save reads them. The bidder actions choose a file where they
' need one, pass the path to DAL or modMain, and show the string or count returned; on close, the
' stored mode decides which frmMain box gets focus.
Imports System.IO
Public Class frmSetup
    ''' <summary>
    ''' Raised only by btnSave_Click, after SaveGeneralSettings returns and before the form closes;
    ''' Button1_Click saves without raising it.
    ''' </summary>
    Public Event RecordSaved()
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks the password pair only when a new password was typed, comparing both boxes after
    ''' trimming, so "abc " and "abc" match. A blank new password passes even if the confirm box has
    ''' text. On a mismatch it warns, puts focus back on the new password box, and returns False,
    ''' which stops both save handlers before any setting is touched.
    ''' </summary>
    Private Function ValidateData() As Boolean
        Dim txt As String = Me.txtNewPassword.Text.Trim
        If txt.Length > 0 Then
            If txt <> Me.txtNewPwConfirm.Text.Trim Then
                MsgBox("New Password Does Not Match Confirm Password", vbInformation, "Password Does Not Match")
                txtNewPassword.Focus()
                Return False
            End If
        End If

        Return True
    End Function
    Public Sub AddElementToStringArray(ByVal stringToAdd As String)

    End Sub
    ''' <summary>
    ''' Saves every setting and then closes the form. If anything throws, the Catch shows the
    ''' message, RecordSaved is not raised and the form stays open.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If Not ValidateData() Then Exit Sub

            ' ACCEPTED is cleared first so that the loop below rebuilds it from the current checks
            ' instead of adding to the old list.
            DAL.SettingOperations.Settings.ACCEPTED = ""

            For y As Integer = 0 To clbPaymentSources.Items.Count - 1
                If clbPaymentSources.GetItemCheckState(y) = CheckState.Checked Then
                    ' Each checked item is followed by a slash: checking "Visa" and "Cash" gives
                    ' "Visa/Cash/".
                    DAL.SettingOperations.Settings.ACCEPTED = DAL.SettingOperations.Settings.ACCEPTED + clbPaymentSources.Items.Item(y).ToString & "/"
                End If
            Next
            ' Mid keeps all but the last character, so "Visa/Cash/" becomes "Visa/Cash". With
            ' nothing checked ACCEPTED stays empty and this step is skipped.
            If Len(DAL.SettingOperations.Settings.ACCEPTED) > 0 Then
                DAL.SettingOperations.Settings.ACCEPTED = Mid(DAL.SettingOperations.Settings.ACCEPTED, 1, Len(DAL.SettingOperations.Settings.ACCEPTED) - 1)
            End If
            With DAL.SettingOperations.Settings

                ' A blank new password leaves the stored SetupPw as it was; only a typed value
                ' replaces it.
                If (Me.txtNewPassword.Text.Trim.Length > 0) Then

                    .SetupPw = txtNewPassword.Text.Trim()

                End If

                .SmsClientCode = txtSmsClientCode.Text.Trim()
                .SmsPw = txtSmsPw.Text.Trim()

                ' SmsServer is set to this fixed address on every save; no control on this form
                ' edits it.
                .SmsServer = "https://secure.networkmerchants.com/api/transact.php"

                .UseProxyServer = cbUseProxyForConnection.Checked
                .ProxyAddress = txtProxyAddress.Text.Trim()
                .ProxyUserName = txtProxyUserName.Text.Trim()
                .ProxyPw = txtProxyPw.Text.Trim()
                ' TryParse sets its out argument to 0 when parsing fails, and that value is copied
                ' back into ProxyPort: "8080" stores 8080, while "abc" or a blank box stores 0.
                Int32.TryParse(txtProxyPort.Text, .ProxyPort)
                .AutoBidNumber = Convert.ToInt32(Me.numAutoBidNumber.Value)
                ' Each radio button stores the qCheckModeEnum case that frmSetup_Load maps back to
                ' it. With no button checked, qCheckMode is left unchanged.
                If rbAuctionMode.Checked Then
                    .qCheckMode = SettingOperations.qCheckModeEnum.AuctionMode
                    ' Focus is moved on frmMain's default instance while this dialog is still
                    ' open; each mode has its own entry box there.
                    qCheck.frmMain.txtSmCCN.Focus()
                ElseIf rbCashRegisterMode.Checked Then
                    .qCheckMode = SettingOperations.qCheckModeEnum.CashRegisterMode
                    qCheck.frmMain.txtAmCCN.Focus()
                ElseIf rbCashRegisterLiveMode.Checked Then
                    .qCheckMode = SettingOperations.qCheckModeEnum.CashRegisterLiveMode
                    qCheck.frmMain.txtIdCCN.Focus()
                End If
                .MainScreenMaximized = Me.chkMainScreenMaximized.Checked
                .ShowAddressInformation = Me.chkShowAddressInformation.Checked
                .MainScreenNextBidder = Me.chkShowBidder.Checked
                .AutomaticallyImportBidders = Me.chkAutomaticallyImportBidders.Checked
                .BackgroundColor = Me.bgColorDialog.Color
                .InnerBackgroundColor = Me.innerBGColor.Color
                .HeaderColor = Me.HeaderColorDialog.Color
            End With

            ' Settings are written before RecordSaved and Close, so listeners and
            ' frmSetup_FormClosed both see the saved values.
            DAL.SettingOperations.SaveGeneralSettings()

            RaiseEvent RecordSaved()
            ' Auction mode gets no second focus call here; its only focus call is the one made
            ' above.
            If rbCashRegisterMode.Checked = True Then
                qCheck.frmMain.txtAmCCN.Focus()
            ElseIf rbCashRegisterLiveMode.Checked = True Then
                qCheck.frmMain.txtIdCCN.Focus()
            End If
            ' Closing runs frmSetup_FormClosed, which acts on the mode that was just saved.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Bound to a context menu item through an EventHandler delegate; VB's relaxed delegate binding
    ''' lets this parameterless Sub stand in for the handler signature.
    ''' </summary>
    Private Sub ImportBidders()
        Try
            Dim filepath As String = Application.StartupPath & "\Bidderlist.csv"

            Dim dlg As New OpenFileDialog
            dlg.InitialDirectory = Application.StartupPath
            dlg.Filter = "*.csv (*.csv)|*.csv"
            ' The dialog does not check that the path exists, so a typed name is accepted and the
            ' File.Exists test below handles a missing file.
            dlg.CheckPathExists = False
            dlg.CheckFileExists = False
            dlg.DefaultExt = ".csv"
            dlg.FileName = filepath
            If dlg.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
            filepath = dlg.FileName
            ' A missing file ends the import with no message.
            If Not File.Exists(filepath) Then
                Exit Sub
            End If

            ' DoEvents lets the form repaint after the dialog closes, before the import runs on
            ' the UI thread.
            System.Windows.Forms.Application.DoEvents()
            Dim strReturn As String = DAL.BidderOperations.ImportBidders(filepath, False, Me, True)
            MsgBox(strReturn, MsgBoxStyle.Information, "Bidder Import")
        Catch ex As Exception
            ' ex.ToString shows the full exception with its stack trace, where export shows only
            ' the message.
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the bidder list to a user-chosen CSV file, refusing names that fail the checks below.
    ''' </summary>
    Private Sub ExportBidders()
        Try
            Dim filepath As String = Application.StartupPath & "\qcheckcardlist.csv"
            Dim dlg As New SaveFileDialog
            dlg.InitialDirectory = Application.StartupPath
            dlg.Filter = "*.csv (*.csv)|*.csv"
            dlg.CheckPathExists = False
            dlg.CheckFileExists = False
            dlg.CreatePrompt = False
            dlg.DefaultExt = ".csv"
            dlg.FileName = filepath
            If dlg.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
            Dim chararr() As Char = "\"
            filepath = dlg.FileName
            Dim splitstr As String()
            ' The last segment after splitting on backslashes is the file name that the checks
            ' below test.
            splitstr = filepath.Split(chararr)
            If splitstr.Length = 0 Then Exit Sub
            ' The test is case-sensitive, so "list.csv" passes and "LIST.CSV" is refused with a
            ' message.
            If Not splitstr(splitstr.Length - 1).EndsWith(".csv") Then
                MsgBox("Invalid File Extension", vbInformation, "Invalid File Extension")
                Exit Sub
            End If
            ' A name of just ".csv" has length 4 and is refused; "a.csv", at 5, is the shortest
            ' that passes.
            If splitstr(splitstr.Length - 1).Length < 5 Then
                MsgBox("Invalid File Name", vbInformation, "Ivalid File Name")
                Exit Sub
            End If
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()

            Dim strReturn As String = DAL.BidderOperations.ExportBidders(filepath, True)
            MsgBox(strReturn, MsgBoxStyle.Information, "Bidder Export")
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' The Finally also runs on the Exit Sub paths inside the Try, so the cursor is reset
            ' whichever way the method leaves.
            Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Merges bidders from another database file picked by the user; the filter offers only files
    ''' named qCheck.db or qCheck.bak.
    ''' </summary>
    Private Sub MergeBidders()
        Try
            Dim filePath As String = Application.StartupPath & "\qCheck.DB"
            Dim dlg As New OpenFileDialog
            dlg.InitialDirectory = Application.StartupPath
            dlg.Filter = "qCheck Database (qCheck.db)|qCheck.db|qCheck Database Backup (qCheck.bak)|qCheck.bak"

            dlg.CheckPathExists = False
            dlg.CheckFileExists = False
            dlg.DefaultExt = ".DB"
            dlg.FileName = filePath
            If dlg.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
            filePath = dlg.FileName
            ' A path that does not exist ends the merge with no message.
            If File.Exists(filePath) = False Then Exit Sub

            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()

            Dim strReturn As String = DAL.BidderOperations.MergeBiddersFromDatabase(filePath, Me)

            MsgBox(strReturn, MsgBoxStyle.Information, "Bidder Merge")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Copies the database to a .bak file chosen by the user. Only the steps from the progress form
    ''' on are inside a Try, so an error while choosing or deleting the file is not caught here.
    ''' </summary>
    Private Sub BackupBidders()
        Dim filePath As String = Application.StartupPath & "\qCheck.bak"
        Dim dlg As New SaveFileDialog
        dlg.InitialDirectory = Application.StartupPath
        dlg.Filter = "bak files (*.bak)|*.bak"

        dlg.CheckPathExists = False
        dlg.CheckFileExists = False
        dlg.CreatePrompt = False
        dlg.DefaultExt = ".bak"
        dlg.FileName = filePath
        If dlg.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        Else
            filePath = dlg.FileName
            Dim chararr() As Char = "\"
            Dim splitstr() As String
            splitstr = filePath.Split(chararr)
            If splitstr.Length = 0 Then Exit Sub
            ' As in export, the name must end in lowercase ".bak" and be at least 5 characters
            ' long; a failed check ends the method with no message.
            If Not splitstr(splitstr.Length - 1).EndsWith(".bak") Then Exit Sub
            If splitstr(splitstr.Length - 1).Length < 5 Then Exit Sub
            ' An existing file at the chosen path is deleted before the backup runs, so the old
            ' file is gone even if the backup then fails.
            If File.Exists(filePath) Then
                File.Delete(filePath)
            End If
            Dim myprog As New frmProgress(100)
            Try
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                ' The progress form is shown modeless, owned by this form, so the work below keeps
                ' running on this thread.
                myprog.Show(Me)
                System.Windows.Forms.Application.DoEvents()

                myprog.UpdateProgress(0, "Backing Up Database...Please Wait...")
                ' On failure the message is shown and the method exits; the Finally still resets
                ' the cursor and disposes the progress form.
                If Not modMain.BackupDatabase(filePath) Then MsgBox("The operation could not be completed. Backup Database Failed", MsgBoxStyle.Information, "Error") : Exit Sub
                myprog.Close()
                MsgBox("Database Backup Complete!", MsgBoxStyle.Information, "Backup Complete")
            Catch ex As Exception
                MsgBox(ex.ToString)
            Finally
                Cursor.Current = Cursors.Default
                If myprog IsNot Nothing Then
                    myprog.Dispose()
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' This reads the stored mode, not the radio buttons. Closing through Exit without saving acts
    ''' on the previous mode. Auction mode does nothing here.
    ''' </summary>
    Private Sub frmSetup_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Select Case DAL.SettingOperations.Settings.qCheckMode
            Case SettingOperations.qCheckModeEnum.AuctionMode
            Case SettingOperations.qCheckModeEnum.CashRegisterMode
                frmMain.txtAmCCN.Focus()
                ' Both cash register modes click the same btnAmStartOver button; they differ only
                ' in which box gets focus.
                frmMain.btnAmStartOver.PerformClick()
            Case SettingOperations.qCheckModeEnum.CashRegisterLiveMode
                frmMain.txtIdCCN.Focus()
                frmMain.btnAmStartOver.PerformClick()
        End Select
    End Sub

    ''' <summary>
    ''' Fills every control from the stored settings, lists the payment cards, and adds the four
    ''' import/export menu items. An exception is logged and shown, and any step after the failing
    ''' one is skipped.
    ''' </summary>
    Private Sub frmSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToParent()
        With DAL.SettingOperations.Settings
            ' Color.Name gives a known color's name, such as "DodgerBlue", and a hex ARGB value
            ' for any other color.
            txtBGColor.Text = .BackgroundColor.Name
            txtInnerBGColor.Text = .InnerBackgroundColor.Name
            txtHeaderColor.Text = .HeaderColor.Name
        End With
        Dim strCards As String()
        Dim strCurrentCard As String
        Try
            ' Cards from GetCards are added already checked.
            strCards = DAL.CardOperations.GetCards()
            For Each strCurrentCard In strCards
                clbPaymentSources.Items.Add(strCurrentCard.ToString(), True)
            Next

            With DAL.SettingOperations.Settings
                txtSmsClientCode.Text = .SmsClientCode
                txtSmsPw.Text = .SmsPw
                Me.cbUseProxyForConnection.Checked = .UseProxyServer
                Me.txtProxyAddress.Text = .ProxyAddress
                Me.txtProxyUserName.Text = .ProxyUserName
                Me.txtProxyPw.Text = .ProxyPw
                Me.txtProxyPort.Text = .ProxyPort
                ' The box shows the next bid number from the bidder data, not the stored
                ' AutoBidNumber. A value outside the control's Minimum to Maximum range throws,
                ' which skips every step below, including the menu items.
                Me.numAutoBidNumber.Value = DAL.BidderOperations.GetNextBidNumber()

                Select Case .qCheckMode
                    Case SettingOperations.qCheckModeEnum.AuctionMode
                        rbAuctionMode.Checked = True
                    Case SettingOperations.qCheckModeEnum.CashRegisterMode
                        rbCashRegisterMode.Checked = True
                    Case SettingOperations.qCheckModeEnum.CashRegisterLiveMode
                        rbCashRegisterLiveMode.Checked = True
                End Select
                chkMainScreenMaximized.Checked = (.MainScreenMaximized)
                chkShowBidder.Checked = (.MainScreenNextBidder)
                chkShowAddressInformation.Checked = (.ShowAddressInformation)
                chkAutomaticallyImportBidders.Checked = (.AutomaticallyImportBidders)
                bgColorDialog.Color = .BackgroundColor
                innerBGColor.Color = .InnerBackgroundColor
                HeaderColorDialog.Color = .HeaderColor
            End With
            ' The four menu items are added on each load of this form instance and each is bound
            ' to one of the private methods above.
            cmsImportExport.Items.Add(New ToolStripMenuItem("Import Bidders", Nothing, New EventHandler(AddressOf ImportBidders)))
            cmsImportExport.Items.Add(New ToolStripMenuItem("Export Bidders", Nothing, New EventHandler(AddressOf ExportBidders)))
            cmsImportExport.Items.Add(New ToolStripMenuItem("Merge Bidders", Nothing, New EventHandler(AddressOf MergeBidders)))
            cmsImportExport.Items.Add(New ToolStripMenuItem("Backup Bidders", Nothing, New EventHandler(AddressOf BackupBidders)))

            Dim blnExists As Boolean = False
            ' Cards named in ALLCards but missing from the list are added unchecked. If GetCards
            ' returns "Visa" and ALLCards is "Visa/Amex", Visa stays checked and Amex is added
            ' unchecked.
            Dim arrAllCards As String() = DAL.SettingOperations.ALLCards.Split("/")
            For a As Integer = 0 To arrAllCards.Length - 1
                For b As Integer = 0 To clbPaymentSources.Items.Count - 1
                    If arrAllCards(a).ToString() = clbPaymentSources.Items.Item(b).ToString() Then
                        blnExists = True
                        Exit For
                    Else
                        blnExists = False
                    End If

                Next
                ' blnExists is True only when the inner loop found a match and left early;
                ' otherwise the last comparison set it to False.
                If Not blnExists Then
                    Me.clbPaymentSources.Items.Add(arrAllCards(a).ToString(), False)
                End If

            Next

        Catch ex As Exception
            DAL.log(ex.Message.ToString)
            MsgBox(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Deletes bidders through DeleteBiddersExceptQcOrNoQcheckID, optionally making a backup first,
    ''' and reports how many records were removed.
    ''' </summary>
    Private Sub btnOnlyKeepStatusQcOrQCheckIdIsNotEmpty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOnlyKeepStatusQcOrQCheckIdIsNotEmpty.Click
        Dim blnBackup As Boolean = False
        Dim filePath As String = Application.StartupPath & "\qCheck.bak"
        ' Yes backs up first, No deletes without a backup, and Cancel stops here.
        Dim ans As MsgBoxResult = MsgBox("Do You Want To Make A Backup Of The Database?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Exclamation, "Backup Database?")
        If ans = MsgBoxResult.Cancel Then Exit Sub 'Operation Aborted
        If ans = MsgBoxResult.Yes Then
            'We want to backup
            blnBackup = True
            Dim dlg As New SaveFileDialog
            dlg.InitialDirectory = Application.StartupPath
            dlg.Filter = "bak files (*.bak)|*.bak"

            dlg.CheckPathExists = False
            dlg.CheckFileExists = False
            dlg.CreatePrompt = False
            dlg.DefaultExt = ".bak"
            dlg.FileName = filePath
            ' Cancelling the file dialog aborts the whole operation, so nothing is deleted.
            If dlg.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
            filePath = dlg.FileName
            Dim chararr() As Char = "\"
            Dim splitstr() As String
            splitstr = filePath.Split(chararr)
            If splitstr.Length = 0 Then Exit Sub
            If Not splitstr(splitstr.Length - 1).EndsWith(".bak") Then Exit Sub
            ' A name that fails these checks also aborts silently, with no backup and no deletion.
            If splitstr(splitstr.Length - 1).Length < 5 Then Exit Sub
            If File.Exists(filePath) Then
                File.Delete(filePath)
            End If
        End If
        ' The progress form is shown whether or not a backup was chosen.
        Dim myprog As New frmProgress(100)
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            myprog.Show(Me)
            System.Windows.Forms.Application.DoEvents()
            If blnBackup Then
                myprog.UpdateProgress(0, "Backing Up Database...Please Wait...")
                ' A failed backup exits before the delete runs, so no bidders are removed without
                ' the backup the user asked for.
                If Not modMain.BackupDatabase(filePath) Then MsgBox("The operation could not be completed. Backup Database Failed", MsgBoxStyle.Information, "Error") : Exit Sub
            End If
            Dim ret As Integer = DAL.BidderOperations.DeleteBiddersExceptQcOrNoQcheckID()
            myprog.Close()
            MsgBox(ret.ToString & " Record(s) Were Deleted.", MsgBoxStyle.Information, "Backup Complete")
        Catch ex As Exception
            DAL.log(ex.Message.ToString)
            MsgBox(ex.ToString)
        Finally
            Cursor.Current = Cursors.Default
            If myprog IsNot Nothing Then
                myprog.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every bidder, optionally after a backup, then resets the stored AutoBidNumber. When
    ''' there are no bidders, only the reset runs.
    ''' </summary>
    Private Sub btnClearDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearDatabase.Click
        Dim blnBackup As Boolean = False
        Dim filePath As String = Application.StartupPath & "\qCheck.bak"
        Dim intCntr As Integer = 0
        ' The bidders are counted by enumerating what GetBidders returns; only zero versus nonzero
        ' matters below.
        For Each obj As Object In DAL.BidderOperations.GetBidders()
            intCntr += 1
        Next
        If intCntr <> 0 Then
            Dim blnSendMessage As Boolean
            ' As with the prune button, Yes backs up before clearing, No clears without a backup,
            ' Cancel stops.
            Dim ans As MsgBoxResult = MsgBox("Do You Want To Make A Backup Of The Database?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Exclamation, "Backup Database?")
            If ans = MsgBoxResult.Cancel Then Exit Sub 'Operation Aborted
            If ans = MsgBoxResult.Yes Then
                ' blnSendMessage is True only when the user chose a backup, and it picks which
                ' completion message is shown.
                blnSendMessage = True
                blnBackup = True
                'We want to backup
                Dim dlg As New SaveFileDialog
                dlg.InitialDirectory = Application.StartupPath
                dlg.Filter = "bak files (*.bak)|*.bak"

                dlg.CheckPathExists = False
                dlg.CheckFileExists = False
                dlg.CreatePrompt = False
                dlg.DefaultExt = ".bak"
                dlg.FileName = filePath
                If dlg.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
                filePath = dlg.FileName
                Dim chararr() As Char = "\"
                Dim splitstr() As String
                splitstr = filePath.Split(chararr)
                If splitstr.Length = 0 Then Exit Sub
                If Not splitstr(splitstr.Length - 1).EndsWith(".bak") Then Exit Sub
                If splitstr(splitstr.Length - 1).Length < 5 Then Exit Sub
                If File.Exists(filePath) Then
                    File.Delete(filePath)
                End If

            End If

            Dim myprog As New frmProgress(100)
            Try
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                myprog.Show(Me)
                System.Windows.Forms.Application.DoEvents()
                If blnBackup Then
                    myprog.UpdateProgress(0, "Backing Up Database...Please Wait...")
                    ' A failed backup exits before DeleteAllBidders, so the bidders and the
                    ' AutoBidNumber stay as they were.
                    If Not modMain.BackupDatabase(filePath) Then MsgBox("The operation could not be completed. Backup Database Failed", MsgBoxStyle.Information, "Error") : Exit Sub
                End If
                ' ret is the number of deleted records, shown in the message below.
                Dim ret As Integer = DAL.BidderOperations.DeleteAllBidders()
                myprog.Close()
                If blnSendMessage Then
                    MsgBox(ret.ToString & " Record(s) Were Deleted." & Environment.NewLine & "Backup Complete" & Environment.NewLine & "Database Cleared", MsgBoxStyle.Information, "Database Cleared")
                Else
                    If Not blnSendMessage Then
                        MsgBox(ret.ToString & " Record(s) Were Deleted." & Environment.NewLine & "Database Cleared", MsgBoxStyle.Information, "Database Cleared")
                    End If
                End If
                ' After a clear, 100 is saved and reloaded, and the box shows it too, so a later
                ' Save writes 100 back into AutoBidNumber.
                DAL.SettingOperations.Settings.AutoBidNumber = 100
                DAL.SettingOperations.SaveGeneralSettings()
                DAL.SettingOperations.LoadGeneralSettings()
                Me.numAutoBidNumber.Value = DAL.SettingOperations.Settings.AutoBidNumber
                Me.Refresh()

            Catch ex As Exception
                DAL.log(ex.Message.ToString)
                MsgBox(ex.ToString)
            Finally
                Cursor.Current = Cursors.Default
                If myprog IsNot Nothing Then
                    myprog.Dispose()
                End If
            End Try
        Else
            ' With no bidders, 0 is saved and reloaded, but the box is set to 1, so a later save
            ' writes 1 into AutoBidNumber.
            DAL.SettingOperations.Settings.AutoBidNumber = 0
            DAL.SettingOperations.SaveGeneralSettings()
            DAL.SettingOperations.LoadGeneralSettings()
            Me.numAutoBidNumber.Value = 1
            Me.Refresh()
            MsgBox("There are no records to delete")
        End If
    End Sub

    ''' <summary>
    ''' The menu is placed at the click point, measured from the button's own corner; sender must be
    ''' a Button for the cast to work.
    ''' </summary>
    Private Sub btnImportExport_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnImportExport.MouseClick
        cmsImportExport.Show(CType(sender, Button), New Point(e.X, e.Y))
    End Sub

    ''' <summary>
    ''' Applies the settings like btnSave_Click, but keeps the form open and does not raise
    ''' RecordSaved.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If Not ValidateData() Then Exit Sub

            DAL.SettingOperations.Settings.ACCEPTED = ""
            For y As Integer = 0 To clbPaymentSources.Items.Count - 1
                If clbPaymentSources.GetItemCheckState(y) = CheckState.Checked Then
                    DAL.SettingOperations.Settings.ACCEPTED = DAL.SettingOperations.Settings.ACCEPTED + clbPaymentSources.Items.Item(y).ToString & "/"

                End If
            Next
            If Len(DAL.SettingOperations.Settings.ACCEPTED) > 0 Then
                DAL.SettingOperations.Settings.ACCEPTED = Mid(DAL.SettingOperations.Settings.ACCEPTED, 1, Len(DAL.SettingOperations.Settings.ACCEPTED) - 1)
            End If
            With DAL.SettingOperations.Settings
                If (Me.txtNewPassword.Text.Trim.Length > 0) Then
                    .SetupPw = txtNewPassword.Text.Trim()
                Else
                    ' Unlike btnSave_Click, a blank new password here sets SetupPw to an empty
                    ' string.
                    .SetupPw = ""
                End If
                .SmsClientCode = txtSmsClientCode.Text.Trim()
                .SmsPw = txtSmsPw.Text.Trim()
                .SmsServer = "https://secure.networkmerchants.com/api/transact.php"

                .UseProxyServer = cbUseProxyForConnection.Checked
                .ProxyAddress = txtProxyAddress.Text.Trim()
                .ProxyUserName = txtProxyUserName.Text.Trim()
                .ProxyPw = txtProxyPw.Text.Trim()
                Int32.TryParse(txtProxyPort.Text, .ProxyPort)
                .AutoBidNumber = Convert.ToInt32(Me.numAutoBidNumber.Value)
                If rbAuctionMode.Checked Then
                    .qCheckMode = SettingOperations.qCheckModeEnum.AuctionMode
                    qCheck.frmMain.txtSmCCN.Focus()
                ElseIf rbCashRegisterMode.Checked Then
                    .qCheckMode = SettingOperations.qCheckModeEnum.CashRegisterMode
                    qCheck.frmMain.txtAmCCN.Focus()
                ElseIf rbCashRegisterLiveMode.Checked Then
                    .qCheckMode = SettingOperations.qCheckModeEnum.CashRegisterLiveMode
                    qCheck.frmMain.txtIdCCN.Focus()
                End If

                .MainScreenMaximized = Me.chkMainScreenMaximized.Checked
                .MainScreenNextBidder = Me.chkShowBidder.Checked
                .ShowAddressInformation = Me.chkShowAddressInformation.Checked
                .AutomaticallyImportBidders = Me.chkAutomaticallyImportBidders.Checked
                .BackgroundColor = Me.bgColorDialog.Color
                .InnerBackgroundColor = Me.innerBGColor.Color
                .HeaderColor = Me.HeaderColorDialog.Color
            End With

            ' An exception from the save is logged and shown; the form stays open either way.
            DAL.SettingOperations.SaveGeneralSettings()

        Catch ex As Exception
            DAL.log(ex.Message.ToString)
            MsgBox(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' A picked color only updates the dialog's Color and the text box; the stored setting changes
    ''' when a save reads bgColorDialog.Color.
    ''' </summary>
    Public Sub changeBGColor()
        If bgColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            With DAL.SettingOperations.Settings
                txtBGColor.Text = bgColorDialog.Color.Name
            End With
        End If
    End Sub
    Private Sub btnBGColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBGColor.Click
        changeBGColor()
    End Sub

    Private Sub btnInnerBGColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInnerBGColor.Click
        ' As with the background color, the inner color is stored only when a save reads
        ' innerBGColor.Color.
        If innerBGColor.ShowDialog() = Windows.Forms.DialogResult.OK Then
            With DAL.SettingOperations.Settings
                txtInnerBGColor.Text = innerBGColor.Color.Name
            End With
        End If
    End Sub

    ''' <summary>
    ''' Resets the three pickers and their text boxes to DodgerBlue, LightGray and White; nothing is
    ''' stored until a save.
    ''' </summary>
    Private Sub btnColorDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorDefault.Click
        Me.bgColorDialog.Color = Color.DodgerBlue
        Me.txtBGColor.Text = bgColorDialog.Color.Name
        Me.innerBGColor.Color = Color.LightGray
        Me.txtInnerBGColor.Text = innerBGColor.Color.Name
        Me.HeaderColorDialog.Color = Color.White
        Me.txtHeaderColor.Text = HeaderColorDialog.Color.Name
    End Sub

    Private Sub btnHeaderColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHeaderColor.Click
        ' The header color is stored only when a save reads HeaderColorDialog.Color.
        If HeaderColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            With DAL.SettingOperations.Settings
                txtHeaderColor.Text = HeaderColorDialog.Color.Name
            End With
        End If
    End Sub

    ''' <summary>
    ''' Clicking this label writes a fixed line to the log through DAL.log.
    ''' </summary>
    Private Sub Label16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label16.Click
        DAL.log("TEST LOG")
    End Sub

    Private Sub Panel5_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel5.Paint

    End Sub

    Private Sub clbPaymentSources_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clbPaymentSources.SelectedIndexChanged

    End Sub
End Class
