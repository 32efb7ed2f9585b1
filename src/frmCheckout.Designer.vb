<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCheckout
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlFooter = New System.Windows.Forms.Panel()
        Me.cboBidder = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.grd = New System.Windows.Forms.DataGridView()
        Me.colDBID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBidNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOrder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLastName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFirstName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLast4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colExpireDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRtNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAcctNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colqCheckID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLimit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlHeader.SuspendLayout()
        Me.pnlFooter.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlHeader
        '
        Me.pnlHeader.Controls.Add(Me.Label1)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(785, 33)
        Me.pnlHeader.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(475, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(310, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Use Arrow Keys or <Enter> to Move"
        '
        'pnlFooter
        '
        Me.pnlFooter.Controls.Add(Me.cboBidder)
        Me.pnlFooter.Controls.Add(Me.Label2)
        Me.pnlFooter.Controls.Add(Me.btnExit)
        Me.pnlFooter.Controls.Add(Me.btnUpdate)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 381)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(785, 118)
        Me.pnlFooter.TabIndex = 1
        '
        'cboBidder
        '
        Me.cboBidder.FormattingEnabled = True
        Me.cboBidder.Location = New System.Drawing.Point(196, 32)
        Me.cboBidder.Name = "cboBidder"
        Me.cboBidder.Size = New System.Drawing.Size(121, 21)
        Me.cboBidder.TabIndex = 3
        Me.cboBidder.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(169, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Bidders with 2 or more credit cards"
        '
        'btnExit
        '
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(664, 77)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(99, 29)
        Me.btnExit.TabIndex = 1
        Me.btnExit.TabStop = False
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.Location = New System.Drawing.Point(559, 77)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(99, 29)
        Me.btnUpdate.TabIndex = 0
        Me.btnUpdate.TabStop = False
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'grd
        '
        Me.grd.AllowUserToAddRows = False
        Me.grd.AllowUserToDeleteRows = False
        Me.grd.AllowUserToOrderColumns = True
        Me.grd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDBID, Me.colBidNo, Me.colOrder, Me.colStatus, Me.colLastName, Me.colFirstName, Me.colType, Me.colLast4, Me.colExpireDate, Me.colRtNo, Me.colAcctNo, Me.colqCheckID, Me.colLimit, Me.colAmount})
        Me.grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grd.Location = New System.Drawing.Point(0, 33)
        Me.grd.Name = "grd"
        Me.grd.RowHeadersVisible = False
        Me.grd.Size = New System.Drawing.Size(785, 348)
        Me.grd.TabIndex = 2
        '
        'colDBID
        '
        Me.colDBID.DataPropertyName = "DBID"
        Me.colDBID.HeaderText = "DBID"
        Me.colDBID.Name = "colDBID"
        Me.colDBID.ReadOnly = True
        Me.colDBID.Visible = False
        '
        'colBidNo
        '
        Me.colBidNo.DataPropertyName = "BidNum"
        Me.colBidNo.HeaderText = "BidNo"
        Me.colBidNo.Name = "colBidNo"
        Me.colBidNo.ReadOnly = True
        Me.colBidNo.Width = 50
        '
        'colOrder
        '
        Me.colOrder.DataPropertyName = "OrderNo"
        Me.colOrder.HeaderText = "Order"
        Me.colOrder.Name = "colOrder"
        Me.colOrder.ReadOnly = True
        Me.colOrder.Width = 50
        '
        'colStatus
        '
        Me.colStatus.DataPropertyName = "Status"
        Me.colStatus.HeaderText = "Status"
        Me.colStatus.Name = "colStatus"
        Me.colStatus.ReadOnly = True
        Me.colStatus.Width = 50
        '
        'colLastName
        '
        Me.colLastName.DataPropertyName = "LastName"
        Me.colLastName.HeaderText = "Last Name"
        Me.colLastName.Name = "colLastName"
        Me.colLastName.ReadOnly = True
        Me.colLastName.Width = 60
        '
        'colFirstName
        '
        Me.colFirstName.DataPropertyName = "FirstName"
        Me.colFirstName.HeaderText = "FirstName"
        Me.colFirstName.Name = "colFirstName"
        Me.colFirstName.ReadOnly = True
        Me.colFirstName.Width = 60
        '
        'colType
        '
        Me.colType.DataPropertyName = "CardType"
        Me.colType.HeaderText = "Type"
        Me.colType.Name = "colType"
        Me.colType.ReadOnly = True
        Me.colType.Width = 50
        '
        'colLast4
        '
        Me.colLast4.DataPropertyName = "Last4"
        Me.colLast4.HeaderText = "Last4"
        Me.colLast4.Name = "colLast4"
        Me.colLast4.ReadOnly = True
        Me.colLast4.Width = 50
        '
        'colExpireDate
        '
        Me.colExpireDate.DataPropertyName = "ExpDate"
        Me.colExpireDate.HeaderText = "Expire"
        Me.colExpireDate.Name = "colExpireDate"
        Me.colExpireDate.ReadOnly = True
        Me.colExpireDate.Width = 50
        '
        'colRtNo
        '
        Me.colRtNo.DataPropertyName = "CheckRoutingNumber"
        Me.colRtNo.HeaderText = "RT#"
        Me.colRtNo.Name = "colRtNo"
        Me.colRtNo.ReadOnly = True
        Me.colRtNo.Width = 80
        '
        'colAcctNo
        '
        Me.colAcctNo.DataPropertyName = "AccountNumberLast4"
        Me.colAcctNo.HeaderText = "Acct#"
        Me.colAcctNo.Name = "colAcctNo"
        Me.colAcctNo.ReadOnly = True
        Me.colAcctNo.Width = 50
        '
        'colqCheckID
        '
        Me.colqCheckID.DataPropertyName = "qCheckID"
        Me.colqCheckID.HeaderText = "qCheckID"
        Me.colqCheckID.Name = "colqCheckID"
        Me.colqCheckID.ReadOnly = True
        Me.colqCheckID.Width = 60
        '
        'colLimit
        '
        Me.colLimit.DataPropertyName = "Limit"
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.colLimit.DefaultCellStyle = DataGridViewCellStyle1
        Me.colLimit.HeaderText = "Limit"
        Me.colLimit.Name = "colLimit"
        Me.colLimit.Width = 80
        '
        'colAmount
        '
        Me.colAmount.DataPropertyName = "Amount"
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.colAmount.DefaultCellStyle = DataGridViewCellStyle2
        Me.colAmount.HeaderText = "Amount"
        Me.colAmount.Name = "colAmount"
        Me.colAmount.Width = 80
        '
        'frmCheckout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(785, 499)
        Me.ControlBox = False
        Me.Controls.Add(Me.grd)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.pnlHeader)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCheckout"
        Me.Text = "Check Out"
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlHeader.PerformLayout()
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlFooter.PerformLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grd As System.Windows.Forms.DataGridView
    Friend WithEvents cboBidder As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents colDBID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBidNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOrder As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLastName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFirstName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLast4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colExpireDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRtNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAcctNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colqCheckID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLimit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAmount As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
