' Shows bidder rows in a grid and reports the user's pick through RecordSelected before closing.
' Clicking column 1 refetches that bidder by the id in column 0, while Cancel reports Nothing.
Imports System.ComponentModel
Public Class frmBidderSelect
    ''' <summary>
    ''' Handlers must treat Nothing as a cancel.
    ''' </summary>
    Event RecordSelected(ByVal bidder As DataRow)

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        RaiseEvent RecordSelected(Nothing)
        Me.Close()
    End Sub

    Private mBidders As List(Of DataRow)

    Public Sub New(ByVal Bidders As System.Collections.Generic.List(Of System.Data.DataRow))
        InitializeComponent()
        mBidders = Bidders

        Me.grd.AutoGenerateColumns = False

        ' ImportRow copies each row into the form's own table, so the caller's rows are left
        ' untouched.
        Me.Bdrs.Bidders.Clear()
        Dim row As DataRow
        For Each row In mBidders
            Me.Bdrs.Bidders.ImportRow(row)
        Next

        Me.grd.AutoGenerateColumns = False
        Me.grd.DataSource = Me.Bdrs.Bidders
        Me.grd.Sort(grd.Columns(4), ListSortDirection.Ascending)

    End Sub

    Private Sub frmBidderSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToParent()
    End Sub

    Private Sub grd_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grd.CellContentClick
        'If one of the links is clicked, then return that record
        If e.RowIndex = -1 Then Exit Sub
        Dim _Bidder As DataRow
        Select Case e.ColumnIndex
            Case 1 'Bid Num
                Dim _BDBID As Guid = grd(0, e.RowIndex).Value 'Column 0 is the DBID column
                ' The row is reloaded through the DAL rather than handed back from the grid's
                ' copy.
                _Bidder = DAL.BidderOperations.GetBidder(_BDBID.ToString)
                RaiseEvent RecordSelected(_Bidder)
                Me.Close()
            Case Else

        End Select
    End Sub
End Class
