<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExistingBidder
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlFooter = New System.Windows.Forms.Panel()
        Me.btnAddAmount = New System.Windows.Forms.Button()
        Me.btnDeletePaymentSource = New System.Windows.Forms.Button()
        Me.btnAddAnotherPaymentSource = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.lblBidder = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grd = New System.Windows.Forms.DataGridView()
        Me.colDBID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBidderNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOrderNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLast4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colExpire = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRtNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAcctNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFirstName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLastName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bdrs = New qCheck.Bdrs()
        Me.BiddersBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.pnlFooter.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bdrs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BiddersBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlFooter
        '
        Me.pnlFooter.Controls.Add(Me.btnAddAmount)
        Me.pnlFooter.Controls.Add(Me.btnDeletePaymentSource)
        Me.pnlFooter.Controls.Add(Me.btnAddAnotherPaymentSource)
        Me.pnlFooter.Controls.Add(Me.btnExit)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 341)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(748, 187)
        Me.pnlFooter.TabIndex = 2
        '
        'btnAddAmount
        '
        Me.btnAddAmount.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAddAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddAmount.Location = New System.Drawing.Point(208, 87)
        Me.btnAddAmount.Name = "btnAddAmount"
        Me.btnAddAmount.Size = New System.Drawing.Size(334, 30)
        Me.btnAddAmount.TabIndex = 3
        Me.btnAddAmount.Text = "Add Amount to Selected Payment Source"
        Me.btnAddAmount.UseVisualStyleBackColor = True
        '
        'btnDeletePaymentSource
        '
        Me.btnDeletePaymentSource.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnDeletePaymentSource.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeletePaymentSource.Location = New System.Drawing.Point(208, 51)
        Me.btnDeletePaymentSource.Name = "btnDeletePaymentSource"
        Me.btnDeletePaymentSource.Size = New System.Drawing.Size(334, 30)
        Me.btnDeletePaymentSource.TabIndex = 2
        Me.btnDeletePaymentSource.Text = "Delete Selected Payment Source"
        Me.btnDeletePaymentSource.UseVisualStyleBackColor = True
        '
        'btnAddAnotherPaymentSource
        '
        Me.btnAddAnotherPaymentSource.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAddAnotherPaymentSource.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddAnotherPaymentSource.Location = New System.Drawing.Point(208, 15)
        Me.btnAddAnotherPaymentSource.Name = "btnAddAnotherPaymentSource"
        Me.btnAddAnotherPaymentSource.Size = New System.Drawing.Size(334, 30)
        Me.btnAddAnotherPaymentSource.TabIndex = 1
        Me.btnAddAnotherPaymentSource.Text = "Add Another Payment Source"
        Me.btnAddAnotherPaymentSource.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(208, 123)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(334, 30)
        Me.btnExit.TabIndex = 0
        Me.btnExit.Text = "Exit With No Changes"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'pnlHeader
        '
        Me.pnlHeader.Controls.Add(Me.lblBidder)
        Me.pnlHeader.Controls.Add(Me.Label1)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(748, 41)
        Me.pnlHeader.TabIndex = 3
        '
        'lblBidder
        '
        Me.lblBidder.BackColor = System.Drawing.Color.White
        Me.lblBidder.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBidder.Location = New System.Drawing.Point(333, 9)
        Me.lblBidder.Name = "lblBidder"
        Me.lblBidder.Size = New System.Drawing.Size(94, 17)
        Me.lblBidder.TabIndex = 1
        Me.lblBidder.Text = "BIdder"
        Me.lblBidder.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(315, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "The Bid Number Is Already Registered To:"
        '
        'grd
        '
        Me.grd.AllowUserToAddRows = False
        Me.grd.AllowUserToDeleteRows = False
        Me.grd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDBID, Me.colBidderNo, Me.colOrderNo, Me.colType, Me.colLast4, Me.colExpire, Me.colRtNo, Me.colAcctNo, Me.colAmount, Me.colFirstName, Me.colLastName, Me.colStatus})
        Me.grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grd.Location = New System.Drawing.Point(0, 41)
        Me.grd.Name = "grd"
        Me.grd.ReadOnly = True
        Me.grd.RowHeadersVisible = False
        Me.grd.Size = New System.Drawing.Size(748, 300)
        Me.grd.TabIndex = 4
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
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Blue
        Me.colBidderNo.DefaultCellStyle = DataGridViewCellStyle1
        Me.colBidderNo.HeaderText = "Bid #"
        Me.colBidderNo.Name = "colBidderNo"
        Me.colBidderNo.ReadOnly = True
        Me.colBidderNo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colBidderNo.Width = 60
        '
        'colOrderNo
        '
        Me.colOrderNo.DataPropertyName = "OrderNo"
        Me.colOrderNo.HeaderText = "Order"
        Me.colOrderNo.Name = "colOrderNo"
        Me.colOrderNo.ReadOnly = True
        Me.colOrderNo.Width = 50
        '
        'colType
        '
        Me.colType.DataPropertyName = "CardType"
        Me.colType.HeaderText = "Type"
        Me.colType.Name = "colType"
        Me.colType.ReadOnly = True
        Me.colType.Width = 60
        '
        'colLast4
        '
        Me.colLast4.DataPropertyName = "Last4"
        Me.colLast4.HeaderText = "Last 4"
        Me.colLast4.Name = "colLast4"
        Me.colLast4.ReadOnly = True
        Me.colLast4.Width = 70
        '
        'colExpire
        '
        Me.colExpire.DataPropertyName = "ExpDate"
        Me.colExpire.HeaderText = "Expire"
        Me.colExpire.Name = "colExpire"
        Me.colExpire.ReadOnly = True
        Me.colExpire.Width = 50
        '
        'colRtNo
        '
        Me.colRtNo.DataPropertyName = "CheckRoutingNumber"
        Me.colRtNo.HeaderText = "RT#"
        Me.colRtNo.Name = "colRtNo"
        Me.colRtNo.ReadOnly = True
        Me.colRtNo.Width = 60
        '
        'colAcctNo
        '
        Me.colAcctNo.DataPropertyName = "AccountNumberLast4"
        Me.colAcctNo.HeaderText = "Act#"
        Me.colAcctNo.Name = "colAcctNo"
        Me.colAcctNo.ReadOnly = True
        Me.colAcctNo.Width = 50
        '
        'colAmount
        '
        Me.colAmount.DataPropertyName = "Amount"
        Me.colAmount.HeaderText = "Amount"
        Me.colAmount.Name = "colAmount"
        Me.colAmount.ReadOnly = True
        Me.colAmount.Width = 80
        '
        'colFirstName
        '
        Me.colFirstName.DataPropertyName = "FirstName"
        Me.colFirstName.HeaderText = "First Name"
        Me.colFirstName.Name = "colFirstName"
        Me.colFirstName.ReadOnly = True
        '
        'colLastName
        '
        Me.colLastName.DataPropertyName = "LastName"
        Me.colLastName.HeaderText = "Last Name"
        Me.colLastName.Name = "colLastName"
        Me.colLastName.ReadOnly = True
        '
        'colStatus
        '
        Me.colStatus.DataPropertyName = "Status"
        Me.colStatus.HeaderText = "Status"
        Me.colStatus.Name = "colStatus"
        Me.colStatus.ReadOnly = True
        Me.colStatus.Width = 50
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
        'frmExistingBidder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(748, 528)
        Me.Controls.Add(Me.grd)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.pnlFooter)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExistingBidder"
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlHeader.PerformLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bdrs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BiddersBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents grd As System.Windows.Forms.DataGridView
    Friend WithEvents btnAddAmount As System.Windows.Forms.Button
    Friend WithEvents btnDeletePaymentSource As System.Windows.Forms.Button
    Friend WithEvents btnAddAnotherPaymentSource As System.Windows.Forms.Button
    Friend WithEvents lblBidder As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents colDBID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBidderNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOrderNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLast4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colExpire As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRtNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAcctNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFirstName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLastName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bdrs As qCheck.Bdrs
    Friend WithEvents BiddersBindingSource As System.Windows.Forms.BindingSource
End Class
