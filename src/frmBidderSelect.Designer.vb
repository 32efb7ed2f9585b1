<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBidderSelect
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim dataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.pnlFooter = New System.Windows.Forms.Panel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grd = New System.Windows.Forms.DataGridView
        Me.colDBID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colBidderNo = New System.Windows.Forms.DataGridViewLinkColumn
        Me.colOrderNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colStatus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colLastName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colFirstName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colLast4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Bdrs = New qCheck.Bdrs
        Me.BiddersBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.pnlFooter.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bdrs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BiddersBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlFooter
        '
        Me.pnlFooter.Controls.Add(Me.btnCancel)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 434)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(758, 61)
        Me.pnlFooter.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(650, 11)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 30)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'grd
        '
        Me.grd.AllowUserToAddRows = False
        Me.grd.AllowUserToDeleteRows = False
        Me.grd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDBID, Me.colBidderNo, Me.colOrderNo, Me.colStatus, Me.colLastName, Me.colFirstName, Me.colType, Me.colLast4})
        Me.grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grd.Location = New System.Drawing.Point(0, 0)
        Me.grd.Name = "grd"
        Me.grd.ReadOnly = True
        Me.grd.RowHeadersVisible = False
        Me.grd.Size = New System.Drawing.Size(758, 434)
        Me.grd.TabIndex = 1
        '
        'colDBID
        '
        Me.colDBID.DataPropertyName = "DBID"
        Me.colDBID.HeaderText = "DBID"
        Me.colDBID.Name = "colDBID"
        Me.colDBID.ReadOnly = True
        Me.colDBID.Visible = False
        '
        'colBidderNo
        '
        Me.colBidderNo.DataPropertyName = "BidNum"
        dataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        dataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Blue
        Me.colBidderNo.DefaultCellStyle = dataGridViewCellStyle2
        Me.colBidderNo.HeaderText = "Bid Num"
        Me.colBidderNo.Name = "colBidderNo"
        Me.colBidderNo.ReadOnly = True
        Me.colBidderNo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colBidderNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'colOrderNo
        '
        Me.colOrderNo.DataPropertyName = "OrderNo"
        Me.colOrderNo.HeaderText = "Order"
        Me.colOrderNo.Name = "colOrderNo"
        Me.colOrderNo.ReadOnly = True
        '
        'colStatus
        '
        Me.colStatus.DataPropertyName = "Status"
        Me.colStatus.HeaderText = "Status"
        Me.colStatus.Name = "colStatus"
        Me.colStatus.ReadOnly = True
        '
        'colLastName
        '
        Me.colLastName.DataPropertyName = "LastName"
        Me.colLastName.HeaderText = "Last Name"
        Me.colLastName.Name = "colLastName"
        Me.colLastName.ReadOnly = True
        '
        'colFirstName
        '
        Me.colFirstName.DataPropertyName = "FirstName"
        Me.colFirstName.HeaderText = "First Name"
        Me.colFirstName.Name = "colFirstName"
        Me.colFirstName.ReadOnly = True
        '
        'colType
        '
        Me.colType.DataPropertyName = "CardType"
        Me.colType.HeaderText = "Type"
        Me.colType.Name = "colType"
        Me.colType.ReadOnly = True
        '
        'colLast4
        '
        Me.colLast4.DataPropertyName = "Last4"
        Me.colLast4.HeaderText = "Last 4"
        Me.colLast4.Name = "colLast4"
        Me.colLast4.ReadOnly = True
        '
        'Bdrs
        '
        Me.Bdrs.DataSetName = "Bdrs"
        Me.Bdrs.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BiddersBindingSource
        '
        Me.BiddersBindingSource.DataMember = "Bidders"
        Me.BiddersBindingSource.DataSource = Me.Bdrs
        '
        'frmBidderSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(758, 495)
        Me.Controls.Add(Me.grd)
        Me.Controls.Add(Me.pnlFooter)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBidderSelect"
        Me.Text = "Bidders"
        Me.pnlFooter.ResumeLayout(False)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bdrs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BiddersBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grd As System.Windows.Forms.DataGridView
    Friend WithEvents colDBID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBidderNo As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents colOrderNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLastName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFirstName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLast4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bdrs As qCheck.Bdrs
    Friend WithEvents BiddersBindingSource As System.Windows.Forms.BindingSource
End Class
