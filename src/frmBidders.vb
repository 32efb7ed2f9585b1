''' <summary>
''' Lists bidders in a grid built by joining bidder rows from the data layer with rows of the
''' qCheck.DB CSV file, and lets the user find, step through, edit, delete and check out bidders.
''' GetData rebuilds the grid from both sources. RowEnter, the finder and the navigation buttons
''' pass the chosen grid row to DisplayBidder, which sets mCurrentBidder, the row that every action
''' button works on. Grid edits are written back by matching grid column 0 against file column 0 and
''' saving the whole file; when no new bid number is given, the card list is then exported and
''' GetData runs again. The mbLoading flag keeps row events that fire during a rebuild from calling
''' DisplayBidder.
''' </summary>
Public Class frmBidders

    ''' <summary>
    ''' Text of the colDBID cell of the bidder last displayed; DisplayBidder matches it against
    ''' column 0 of the bidder rows.
    ''' </summary>
    Private mDBID As String = ""
    ''' <summary>
    ''' Bidder rows from the data layer ordered by BidNum, refreshed by GetData and by each
    ''' DisplayBidder call; btnUpdate checks a new bid number against this list.
    ''' </summary>
    Private mBidders As List(Of DataRow)
    ''' <summary>
    ''' The bidder row that Update, Delete and Checkout act on; each returns at once while it is
    ''' Nothing. GetData selects the first grid row only when it is Nothing.
    ''' </summary>
    Private mCurrentBidder As DataRow
    ''' <summary>
    ''' True while GetData rebinds the grid, so RowEnter records the row but does not call
    ''' DisplayBidder mid-rebuild.
    ''' </summary>
    Private mbLoading As Boolean = False
    ''' <summary>
    ''' Index of the grid row last entered or searched; -1 means none, which makes DisplayBidder
    ''' show nothing and makes a search start at the top row.
    ''' </summary>
    Private mCurRow As Integer = -1
    ''' <summary>
    ''' Declared WithEvents so its FormClosing can reload the grid after a checkout.
    ''' </summary>
    Private WithEvents mCheckout As frmCheckout

    'Close form
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmBidders_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterToParent()
        Call GetData()

        ' The navigation and editing controls are made visible only in Cash Register Live mode.
        If DAL.SettingOperations.Settings.qCheckMode = SettingOperations.qCheckModeEnum.CashRegisterLiveMode Then
            ToolStrip1.Visible = True
            Label5.Visible = True
            Label6.Visible = True
            btnUpdate.Visible = True
            btnDelete.Visible = True
            txtqCheckID.Visible = True
            txtChangeBidNo.Visible = True
            btnCheckout.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds Bdrs.Bidders. A file row is imported once for each row of driverDt1 whose column 0
    ''' equals its own, so the grid lists only file rows that find such a match.
    ''' </summary>
    Private Sub GetData()
        mbLoading = True
        ' Reset so an index into the old rows is not used after the rebind.
        mCurRow = -1
        'Load the OBJ from database into the datagridview.
        mBidders = (From p In DAL.BidderOperations.GetBidders() Order By p("BidNum") Select p).ToList
        Dim driverObj1 As CSVData
        Dim driverDt1 As DataTable
        Dim b As DataRow
        driverObj1 = New CSVData
        driverObj1.LoadCSV(DAL.GetInstallPath() & "\qCheck.DB", True)
        driverDt1 = New DataTable
        driverDt1 = driverObj1.CSVDataSet.Tables(0)
        driverDt1.Clear()
        driverObj1.LoadCSV(DAL.GetInstallPath() & "\qCheck.DB", True)
        ' Imports as many bidder rows as the file has rows, taking mBidders in BidNum order.
        For i2 = 0 To (driverObj1.CSVDataSet.Tables(0).Rows.Count - 1)
            driverDt1.ImportRow(mBidders(i2))
        Next
        Me.Bdrs.Bidders.Clear()
        For Each a As DataRow In driverObj1.CSVDataSet.Tables(0).Rows
            For Each b In driverDt1.Rows
                If b(0).ToString = a(0).ToString Then
                    ' File column 9 holds Limit. A zero or blank limit is cleared so the grid shows
                    ' a blank cell; blank and zero both mean no cap when saving.
                    If Val(a(9)) = 0 Then
                        a(9) = Nothing
                        a.AcceptChanges()
                    End If
                    Me.Bdrs.Bidders.ImportRow(a)
                End If
            Next
        Next
     
        ' The grid keeps its predefined columns (colDBID, colBidNo, colLastName and those at the
        ' indexes btnUpdate reads); generated columns would change those indexes.
        grd.AutoGenerateColumns = False
        grd.DataSource = Me.Bdrs.Bidders
        grd.Sort(grd.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

        ' Cleared before DisplayBidder so later row changes update the text boxes again.
        mbLoading = False

        If grd.Rows.Count > 0 Then
            If mCurrentBidder Is Nothing Then
                grd.Rows(0).Selected = True
                mDBID = grd.Rows(0).Cells("colDBID").Value.ToString
            Else
                'this is due to list refresh after edit.
            End If
            Call DisplayBidder()
        End If
        ' Each Sort call replaces the one before it, so the grid ends up ordered by column 1
        ' alone.
        grd.Sort(grd.Columns(2), System.ComponentModel.ListSortDirection.Ascending)
        grd.Sort(grd.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
    End Sub

    Private Sub ClearControls()
        txtqCheckID.Text = ""
        txtChangeBidNo.Text = ""
    End Sub

    ''' <summary>
    ''' Reloads the bidder rows, finds the one whose column 0 equals the colDBID cell of grid row
    ''' mCurRow and shows its qCheckID. With an empty grid or mCurRow at -1, only the text boxes are
    ''' cleared.
    ''' </summary>
    Private Sub DisplayBidder()
        ClearControls()
        mBidders = (From p In DAL.BidderOperations.GetBidders Order By p("BidNum") Select p).ToList
        If grd.Rows.Count > 0 And mCurRow > -1 Then
            mDBID = grd.Rows(mCurRow).Cells("colDBID").Value.ToString
            For Each bidder In mBidders
                If bidder(0).ToString() = mDBID.ToString() Then
                    mCurrentBidder = bidder
                    Exit For
                End If
            Next
            If Not mCurrentBidder Is Nothing Then
                With mCurrentBidder
                    txtqCheckID.Text = .Item("qCheckID")
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs when the grid cannot convert or commit a cell value. A Limit cell holding non-numeric
    ''' or negative text is set to DBNull, which shows as a blank, meaning no cap; errors in other
    ''' columns get no handling here.
    ''' </summary>
    Private Sub grd_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles grd.DataError
        Dim ColHeader As String = grd.Columns(e.ColumnIndex).HeaderText
        If ColHeader.Equals("Limit") Then

            Dim curValue As Double

            ' The empty new-row line is skipped.
            If grd.Rows(e.RowIndex).IsNewRow Then
                Exit Sub
            End If

            If Not Double.TryParse(grd(e.ColumnIndex, e.RowIndex).Value.ToString, curValue) OrElse curValue < 0 Then

                grd(e.ColumnIndex, e.RowIndex).Value = DBNull.Value
                grd.Refresh()
            End If
        End If
    End Sub

    Private Sub grd_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grd.RowEnter
        ' The index is recorded even while loading, so it is current when GetData calls
        ' DisplayBidder itself.
        mCurRow = e.RowIndex
        If Not mbLoading And e.RowIndex > -1 Then
            Call DisplayBidder()
        End If
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' When both boxes hold text, the bid number wins and the name box is cleared.
        If txtFindBidNum.TextLength > 0 And txtFindLastName.TextLength > 0 Then
            txtFindLastName.Text = ""
        End If
        If grd.Rows.Count = 0 Then
            Return
        End If
        Dim findVal As String = txtFindBidNum.Text.Trim()
        Dim findNameVal As String = txtFindLastName.Text.Trim().ToUpper()
        If findVal.Length = 0 And findNameVal.Length = 0 Then
            Return
        End If

        ' The search starts on the row after mCurRow; from the last row it restarts at the top.
        ' bAbort marks a pass that began at row 0, so reaching the end of such a pass means
        ' nothing matched. With 5 rows and row 2 current, rows 3 and 4 are tried, then the user is
        ' asked whether to wrap.
        If mCurRow = grd.Rows.Count - 1 Then
            mCurRow = -1
        End If
        Dim bAbort As Boolean = False
        If mCurRow = -1 Then bAbort = True
        While True
            mCurRow += 1
            If mCurRow >= grd.Rows.Count Then
                If bAbort Then
                    If txtFindBidNum.Text = "" Then
                        MsgBox("Cannot Find Bidder " & txtFindLastName.Text & ", Check The Lastname And Try Again", MsgBoxStyle.Information, "No Results Found")
                        ' Puts mCurRow back on the grid's current row so the next search continues
                        ' from there.
                        mCurRow = grd.CurrentRow.Index
                        Exit While
                    ElseIf txtFindLastName.Text = "" Then
                        MsgBox("Cannot Find Bidder #, Check The Bidder# And Try Again", MsgBoxStyle.Information, "No Results Found")
                        mCurRow = grd.CurrentRow.Index
                        Exit While
                    End If
                Else
                    Dim retVal As MsgBoxResult = MsgBox("No more results found." & System.Environment.NewLine & "Do you want to search from the beginning?", MsgBoxStyle.YesNo, "No Other Matches")
                    If retVal = MsgBoxResult.No Then
                        ' Answering No leaves mCurRow at -1, so the next search begins at the top.
                        mCurRow = -1
                        Exit While
                    End If
                    ' Row 0 is checked below without another increment, and reaching the end again
                    ' reports no match.
                    mCurRow = 0
                    bAbort = True
                End If
            End If

            If findVal <> "" Then
                ' A substring test: searching 1 matches bid numbers 1, 10 and 21, found one at a
                ' time by repeated clicks.
                If grd.Rows(mCurRow).Cells("colBidNo").Value.ToString().Contains(findVal) Then
                    grd.Rows(mCurRow).Selected = True
                    ' Moving the current cell raises RowEnter, which also displays the bidder.
                    grd.CurrentCell = grd.Item(1, mCurRow)
                    Call DisplayBidder()
                    Exit While
                End If
            ElseIf grd.Rows(mCurRow).Cells("colLastName").Value.ToString().ToUpper().Contains(findNameVal) Then
                grd.Rows(mCurRow).Selected = True
                grd.CurrentCell = grd.Item(1, mCurRow)
                Call DisplayBidder()
                Exit While
            End If
        End While
    End Sub

    ''' <summary>
    ''' Writes grid edits back to qCheck.DB. With a new bid number in txtChangeBidNo, the current
    ''' row's bid number is changed first. Without one, every row's Amount is checked against its
    ''' Limit before saving, and only that path then exports the card list and reloads the grid.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        If mCurrentBidder Is Nothing Then
            Return
        End If
        grd.Refresh()
        If txtChangeBidNo.Text <> "" Then
            Dim driverdt As DataTable
            Dim newbidnum As Integer
            ' Text that is not a whole number leaves newbidnum at 0, which the test below treats
            ' as no change.
            Integer.TryParse(txtChangeBidNo.Text, newbidnum)
            If newbidnum > 0 And newbidnum <> grd.Rows(grd.CurrentRow.Index).Cells(1).Value Then
                If MsgBox("You are about to change the bidder number for <" & grd.Rows(grd.CurrentRow.Index).Cells(1).Value & ">." & System.Environment.NewLine & "Are you sure you wish to continue?", MsgBoxStyle.YesNo, "Confirm Bid# Change") = MsgBoxResult.No Then
                    Return
                Else
                    ' The uniqueness check uses the bidder rows last loaded by GetData or
                    ' DisplayBidder, not the grid.
                    Dim currentBidder As DataRow = (From p In mBidders
                                                               Where p("BidNum") = newbidnum
                                                               Select p).FirstOrDefault
                    If Not currentBidder Is Nothing Then
                        MsgBox("Bid # " & newbidnum & " is used already. Please change to another #.", , "Bid Number In Use")
                        Exit Sub
                    End If

                    ' Only the grid cell changes here; the loop below copies it into the file.
                    grd.Rows(grd.CurrentRow.Index).Cells(1).Value = newbidnum
                End If
            End If

            Dim csdtCC As New CSVData
            csdtCC.LoadCSV(DAL.GetInstallPath() & "\qCheck.DB", True)
            driverdt = csdtCC.CSVDataSet.Tables(0)
            driverdt.Clear()
            csdtCC.LoadCSV(DAL.GetInstallPath() & "\qCheck.DB", True)

            ' For each grid row, every file row with the same column 0 receives grid column 1 in
            ' file column 1, column 11 (Limit) in 9, column 12 in 5 and column 13 (Amount) in 11.
            For i1 As Integer = 0 To (grd.Rows.Count - 1)
                For i2 = 0 To (csdtCC.CSVDataSet.Tables(0).Rows.Count - 1)
                    If grd.Rows(i1).Cells(0).Value.ToString = csdtCC.CSVDataSet.Tables(0).Rows(i2)(0).ToString Then
                        csdtCC.CSVDataSet.Tables(0).Rows(i2)(1) = grd.Rows(i1).Cells(1).Value

                        ' Whole numbers get two decimals appended: a limit of 250 is written as
                        ' 250.00, while 250.5 is written unchanged.
                        If InStr(grd.Rows(i1).Cells(11).Value.ToString, ".", CompareMethod.Text) = 0 Then
                            csdtCC.CSVDataSet.Tables(0).Rows(i2)(9) = grd.Rows(i1).Cells(11).Value & ".00"
                        Else
                            csdtCC.CSVDataSet.Tables(0).Rows(i2)(9) = grd.Rows(i1).Cells(11).Value
                        End If

                        csdtCC.CSVDataSet.Tables(0).Rows(i2)(5) = grd.Rows(i1).Cells(12).Value

                        If InStr(grd.Rows(i1).Cells(13).Value.ToString, ".", CompareMethod.Text) = 0 Then
                            csdtCC.CSVDataSet.Tables(0).Rows(i2)(11) = grd.Rows(i1).Cells(13).Value & ".00"
                        Else
                            csdtCC.CSVDataSet.Tables(0).Rows(i2)(11) = grd.Rows(i1).Cells(13).Value
                        End If
                    End If
                Next
            Next
            ' The whole table is rewritten, so file rows with no match in the grid are saved as
            ' loaded.
            csdtCC.SaveAsCSV(DAL.GetInstallPath() & "\qCheck.DB")
        ElseIf txtChangeBidNo.Text = "" Then

            ' A limit of 0 or blank means no cap. With Amount 300 and Limit 250, saving stops on
            ' that row and focuses its Amount cell; with a blank Limit any amount passes.
            For i1 As Integer = 0 To grd.Rows.Count - 1  'data correction for amounts.
                Dim grid_amount As Double = grd.Rows(i1).Cells(13).Value
                Dim grid_limit As Double
                If IsDBNull(grd.Rows(i1).Cells(11).Value) Then
                    grid_limit = 0
                Else
                    grid_limit = grd.Rows(i1).Cells(11).Value
                End If

                If grid_amount > grid_limit And grid_limit <> 0 Then
                    MsgBox("Amount Greater Than Limit Amount." & vbCrLf & vbCrLf & "Bidder number " & grd.Rows(i1).Cells(1).Value.ToString, MsgBoxStyle.Information, "Amount Greater Than Limit")
                    grd.CurrentCell = grd.Item(13, i1)
                    Exit Sub
                End If
            Next

            ' Same write-back as in the branch above.
            Dim driverdt As DataTable
            Dim csdtCC As New CSVData
            csdtCC.LoadCSV(DAL.GetInstallPath() & "\qCheck.DB", True)
            driverdt = csdtCC.CSVDataSet.Tables(0)
            driverdt.Clear()
            csdtCC.LoadCSV(DAL.GetInstallPath() & "\qCheck.DB", True)

            For i1 As Integer = 0 To (grd.Rows.Count - 1)
                For i2 = 0 To (csdtCC.CSVDataSet.Tables(0).Rows.Count - 1)
                    If grd.Rows(i1).Cells(0).Value.ToString = csdtCC.CSVDataSet.Tables(0).Rows(i2)(0).ToString Then
                        csdtCC.CSVDataSet.Tables(0).Rows(i2)(1) = grd.Rows(i1).Cells(1).Value

                        If InStr(grd.Rows(i1).Cells(11).Value.ToString, ".", CompareMethod.Text) = 0 Then
                            csdtCC.CSVDataSet.Tables(0).Rows(i2)(9) = grd.Rows(i1).Cells(11).Value & ".00"
                        Else
                            csdtCC.CSVDataSet.Tables(0).Rows(i2)(9) = grd.Rows(i1).Cells(11).Value
                        End If

                        csdtCC.CSVDataSet.Tables(0).Rows(i2)(5) = grd.Rows(i1).Cells(12).Value

                        If InStr(grd.Rows(i1).Cells(13).Value.ToString, ".", CompareMethod.Text) = 0 Then
                            csdtCC.CSVDataSet.Tables(0).Rows(i2)(11) = grd.Rows(i1).Cells(13).Value & ".00"
                        Else
                            csdtCC.CSVDataSet.Tables(0).Rows(i2)(11) = grd.Rows(i1).Cells(13).Value
                        End If
                    End If
                Next
            Next
            csdtCC.SaveAsCSV(DAL.GetInstallPath() & "\qCheck.DB")
            ' After saving, the card list is exported and GetData reloads the grid from the saved
            ' file.
            DAL.BidderOperations.ExportCardList()
            GetData()
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation in a wording that depends on CardType, then deletes the bidder by
    ''' DBID, exports the card list and reloads. VISA, MC, DSC and AMEX show Last4; Echeck, ECheck
    ''' and blank show AccountNumberLast4. DefaultButton2 makes No the default answer.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If mCurrentBidder Is Nothing Then
            Return
        End If
        If mCurrentBidder("CardType") = "VISA" Or mCurrentBidder("CardType") = "MC" Or mCurrentBidder("CardType") = "DSC" Or mCurrentBidder("CardType") = "AMEX" Then
            If MsgBox("Do You Want To Delete The Payment Information: Ending With " + mCurrentBidder("Last4").ToString + " For Bid Number: " + mCurrentBidder("BidNum").ToString + " Bidder Name: " + mCurrentBidder("FirstName") + " " + mCurrentBidder("LastName") + " ? ", MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "Confirm Delete") = MsgBoxResult.No Then
                Return
            End If
        ElseIf mCurrentBidder("CardType") = "Echeck" Or mCurrentBidder("CardType") = "" Or mCurrentBidder("CardType") = "ECheck" Then
            If MsgBox("Do You Want To Delete The Payment Information : Ending With " + mCurrentBidder("AccountNumberLast4").ToString + " For Bid Number: " + mCurrentBidder("BidNum").ToString + " Bidder Name: " + mCurrentBidder("FirstName") + " " + mCurrentBidder("LastName") + " ? ", MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "Confirm Delete") = MsgBoxResult.No Then
                Return
            End If
        ElseIf MsgBox("Invalid Card Type", MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "Confirm Delete") = MsgBoxResult.No Then
            Return
        End If
        DAL.BidderOperations.DeleteBidder(mCurrentBidder("DBID"))
        DAL.BidderOperations.ExportCardList()
        GetData()
    End Sub

    ''' <summary>
    ''' Passes the current bidder first, followed by one row for each other bid number that appears
    ''' on more than one bidder row.
    ''' </summary>
    Private Sub btnCheckout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckout.Click
        If mCurrentBidder Is Nothing Then
            Return
        End If
        Dim bidders As New List(Of DataRow)
        bidders.Add(mCurrentBidder)
        ' Rows sharing the current bidder's BidNum are left out; the rest are ordered by BidNum
        ' and then OrderNo, so equal bid numbers sit together.
        Dim allBidders As List(Of DataRow) = (From p In DAL.BidderOperations.GetBidders Where p.Item("BidNum") <> mCurrentBidder.Item("BidNum") Order By p.Item("BidNum"), p.Item("OrderNo")).ToList()
        Dim oppCard As New List(Of DataRow)()
        Dim last As String
        ' Groups consecutive rows by BidNum. At each change of BidNum, a group of two or more
        ' contributes its first row, the one with the lowest OrderNo. With rows (5,1), (5,2),
        ' (7,1), only (5,1) is added. The index 0 test starts the first group while last is still
        ' Nothing.
        For index As Integer = 0 To allBidders.Count - 1
            If last = allBidders(index)("BidNum") Or index = 0 Then
                oppCard.Add(allBidders(index))
            Else
                If oppCard.Count > 1 Then
                    bidders.Add(oppCard(0))
                End If
                oppCard = New List(Of DataRow)
                oppCard.Add(allBidders(index))
            End If
            last = allBidders(index)("BidNum")
        Next
        ' Handles the final group, which the loop never closes.
        If oppCard.Count > 1 Then
            bidders.Add(oppCard(0))
        End If
        mCheckout = New frmCheckout(bidders)
        ' Modal; the FormClosing handler below reloads the grid before the dialog is disposed.
        mCheckout.ShowDialog(Me)
        mCheckout.Dispose()
    End Sub

    Private Sub mCheckout_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles mCheckout.FormClosing
        ' Reloads the grid from the data layer and the file each time the checkout dialog closes.
        Call GetData()
    End Sub

    Private Sub txtFindBidNum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFindBidNum.Click
        ' Clicking either find box empties the other, so one criterion is searched at a time.
        txtFindLastName.Text = ""
    End Sub

    Private Sub txtFindLastName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFindLastName.Click
        txtFindBidNum.Text = ""
    End Sub

    ''' <summary>
    ''' Each step moves the current cell as well as the selection, so RowEnter shows the bidder
    ''' stepped to and Update and Delete act on it. An empty grid has nothing to step to.
    ''' </summary>
    Private Sub btnFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFirstItem.Click
        If grd.RowCount = 0 Then Exit Sub
        grd.CurrentCell = grd.Item(1, 0)
        grd.Rows(0).Selected = True
    End Sub

    Private Sub btnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLast.Click
        If grd.RowCount = 0 Then Exit Sub
        grd.CurrentCell = grd.Item(1, grd.RowCount - 1)
        grd.Rows(grd.RowCount - 1).Selected = True
    End Sub

    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        If grd.RowCount = 0 Then Exit Sub
        Try
            ' Full-row selection makes SelectedRows hold the row that the index is read from.
            grd.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            ' Stepping before row 0 throws on index -1, and the catch keeps row 0 selected; an
            ' empty selection also ends on row 0.
            Dim rowIndex As Integer = grd.SelectedRows(0).Index - 1
            grd.Rows(rowIndex).Selected = True
        Catch ex As Exception
            grd.Rows(0).Selected = True
        End Try
        grd.CurrentCell = grd.Item(1, grd.SelectedRows(0).Index)
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If grd.RowCount = 0 Then Exit Sub
        Try
            grd.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            ' Stepping past the last row throws, and the catch selects row 0, so Next wraps to the
            ' top.
            Dim rowIndex As Integer = grd.SelectedRows(0).Index + 1
            grd.Rows(rowIndex).Selected = True
        Catch ex As Exception
            grd.Rows(0).Selected = True
        End Try
        grd.CurrentCell = grd.Item(1, grd.SelectedRows(0).Index)
    End Sub

    Private Sub grd_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles grd.CellValidating
        ' Cleared at every validation, so an error shown earlier disappears once the cell passes.
        grd.Rows(e.RowIndex).ErrorText = ""
        Dim ColHeader As String = grd.Columns(e.ColumnIndex).HeaderText
        If ColHeader.Equals("Limit") Then

            Dim curValue As Double
            Dim value As String

            If grd.Rows(e.RowIndex).IsNewRow Then
                Exit Sub
            End If

            ' A leading $ is stripped, so $250 is read as 250. An invalid or negative limit is not
            ' rejected: the cell is set to DBNull and the editor refreshed, leaving a blank,
            ' meaning no cap.
            value = e.FormattedValue.ToString.Replace("$", "")
            If Not Double.TryParse(value, curValue) OrElse curValue < 0 Then

                grd(e.ColumnIndex, e.RowIndex).Value = DBNull.Value
                grd.RefreshEdit()
            End If
        End If
        ' Amount is stricter: -5 or text such as abc cancels validation and keeps focus in the
        ' cell with the row error shown, while $12.50 passes.
        If ColHeader.Equals("Amount") Then
            Dim curValue As Double
            Dim value As String = e.FormattedValue.ToString.Replace("$", "")
            If Not Double.TryParse(value, curValue) OrElse curValue < 0 Then
                ' Cancel the change.
                e.Cancel = True

                ' Set the error text on the row
                grd.Rows(e.RowIndex).ErrorText = "The value must be a non-negative number"
            End If
        End If
    End Sub

End Class
