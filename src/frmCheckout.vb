' A checkout form lets the user pick a bidder number, edit that bidder's rows in a grid and save
' them. The combo box is filled from the rows given to the constructor. Each selection rebuilds
' the grid from DAL.BidderOperations.GetBidders, and the first item is selected at load. Update
' checks every row before any is written, then saves each row through CSVData and closes the form.
Imports System.Windows.Forms

Public Class frmCheckout

    Private mBidders As List(Of DataRow)

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Sub New(ByVal bidders As List(Of DataRow))
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        cboBidder.DisplayMember = "BidNum"
        ' DisplayMember and ValueMember are set before DataSource, so the list binds straight to
        ' the BidNum column.
        cboBidder.ValueMember = "BidNum"
        ' CopyToDataTable throws when the list is empty, so the constructor needs at least one
        ' row.
        cboBidder.DataSource = bidders.CopyToDataTable()
    End Sub

    Private Sub frmCheckout_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Left, Keys.Up, Keys.Right, Keys.Down
                If (Not grd.Focused) Then
                    grd.Focus()
                    If Not grd.CurrentCell Is Nothing _
                    Then
                        ' The cursor stays on the Limit amount or Amount column; from any other
                        ' column it moves to colLimit in the same row.
                        If grd.CurrentCell.OwningColumn.Name = "colLimitAmount" Or grd.CurrentCell.OwningColumn.Name = "colAmount" Then
                            'do nothing.
                        Else
                            grd.CurrentCell = grd.Rows(grd.CurrentRow.Index).Cells("colLimit")
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub frmCheckout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Me.CenterToParent()

            If (cboBidder.Items.Count > 0) Then
                ' Setting the index raises SelectedIndexChanged, which fills the grid for the
                ' first bidder.
                cboBidder.SelectedIndex = 0
            End If

        Catch ex As Exception
            qCheck.DAL.log(ex.Message.ToString())
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cboBidder_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBidder.SelectedIndexChanged

        ' The grid is unbound first, so an unparsable or zero bid number leaves it empty.
        grd.DataSource = Nothing

        If (cboBidder.SelectedIndex > -1) Then
            Dim bidNum As Integer = 0
            ' If parsing fails, bidNum stays 0: "12" gives 12, but "abc" gives 0 and nothing
            ' loads.
            Integer.TryParse(CStr(cboBidder.SelectedValue), bidNum)

            If (bidNum > 0) Then
                Dim dtBidders As DataTable
                Dim drBidder As DataRow

                For Each drBidder In DAL.BidderOperations.GetBidders(bidNum)
                    If dtBidders Is Nothing Then
                        ' The new table copies the first row's schema. If no rows come back, it
                        ' stays Nothing and the grid stays unbound.
                        dtBidders = drBidder.Table.Clone()
                    End If

                    dtBidders.ImportRow(drBidder)
                Next

                ' With auto-generation off, only the designer's columns show.
                grd.AutoGenerateColumns = False
                grd.DataSource = dtBidders
            End If

        End If
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim foundBidder As DataRow
        Dim dbid As String

        ' Rows are checked in grid order against the Limit and Amount typed in the grid, and the
        ' first amount above its limit (0 is no limit, as elsewhere) stops the update with that
        ' row scrolled into view and selected, before anything is written.
        For i As Integer = 0 To grd.Rows.Count - 1
            ' Cell 0 must hold the row's DBID as a GUID string, or New Guid throws.
            dbid = grd.Rows(i).Cells(0).Value.ToString()

            foundBidder = (From bidder In CType(grd.DataSource, DataTable).AsEnumerable() _
                   Where New Guid(bidder.Item("DBID").ToString()) = New Guid(dbid) _
                   Select bidder).FirstOrDefault()

            If (Not foundBidder Is Nothing) Then
                ' With Amount 150 and Limit 100 the update stops. With Limit 0 any amount passes.
                If (Val(foundBidder.Item("Amount")) > Val(foundBidder.Item("Limit")) And Val(foundBidder.Item("Limit")) <> 0) Then
                    MsgBox("Amount greater than Limit Amount", MsgBoxStyle.Exclamation, "Amount Greater Than Limit")
                    grd.FirstDisplayedScrollingRowIndex = i
                    grd.Rows(i).Selected = True 'set the row.
                    grd.Rows(i).Cells("colAmount").Selected = True 'set the column.
                    Exit Sub
                End If
            End If

        Next

        ' The grid's rows are written back to qCheck.DB by their DBID.
        For i As Integer = 0 To grd.Rows.Count - 1
            Call New CSVData().UpdateCSV(CType(grd.Rows(i).DataBoundItem, DataRowView).Row)
        Next

        Me.Close()

    End Sub


End Class
