<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBatchProcessing
    Inherits cBaseForm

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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBatchProcessing))
        Me.Bdrs = New qCheck.Bdrs
        Me.ProcessingBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.grd = New System.Windows.Forms.DataGridView
        Me.colDBID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colBidNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colOrderNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colLastName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colFirstName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colLast4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colExpire = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colRoteNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAcctNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colLimit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colqCheckID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colResult = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colErrorMessage = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pnlHeader = New System.Windows.Forms.Panel
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btnFirstItem = New System.Windows.Forms.ToolStripButton
        Me.btnPrevious = New System.Windows.Forms.ToolStripButton
        Me.btnNext = New System.Windows.Forms.ToolStripButton
        Me.btnLast = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnProcessPayments = New System.Windows.Forms.Button
        Me.btnCreateQCheckID = New System.Windows.Forms.Button
        Me.lblBatchScreenClientCode = New System.Windows.Forms.Label
        Me.pnlFooter = New System.Windows.Forms.Panel
        Me.lblBatchScreenPassword = New System.Windows.Forms.Label
        Me.txtBatchScreenClientCode = New System.Windows.Forms.TextBox
        Me.txtBatchScreenPassword = New System.Windows.Forms.TextBox
        CType(Me.Bdrs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProcessingBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeader.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Bdrs
        '
        Me.Bdrs.DataSetName = "Bdrs"
        Me.Bdrs.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ProcessingBindingSource
        '
        Me.ProcessingBindingSource.DataMember = "Processing"
        Me.ProcessingBindingSource.DataSource = Me.Bdrs
        '
        'grd
        '
        Me.grd.AllowUserToAddRows = False
        Me.grd.AllowUserToDeleteRows = False
        Me.grd.AllowUserToOrderColumns = True
        Me.grd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDBID, Me.colBidNo, Me.colOrderNo, Me.colLastName, Me.colFirstName, Me.colType, Me.colLast4, Me.colExpire, Me.colRoteNo, Me.colAcctNo, Me.colLimit, Me.colqCheckID, Me.colAmount, Me.colResult, Me.colErrorMessage})
        Me.grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grd.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grd.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.grd.Location = New System.Drawing.Point(0, 71)
        Me.grd.MultiSelect = False
        Me.grd.Name = "grd"
        Me.grd.Size = New System.Drawing.Size(904, 370)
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
        DataGridViewCellStyle1.NullValue = Nothing
        Me.colBidNo.DefaultCellStyle = DataGridViewCellStyle1
        Me.colBidNo.HeaderText = "Bid#"
        Me.colBidNo.Name = "colBidNo"
        Me.colBidNo.ReadOnly = True
        Me.colBidNo.Width = 60
        '
        'colOrderNo
        '
        Me.colOrderNo.DataPropertyName = "OrderNo"
        Me.colOrderNo.HeaderText = "Order"
        Me.colOrderNo.Name = "colOrderNo"
        Me.colOrderNo.ReadOnly = True
        Me.colOrderNo.Width = 50
        '
        'colLastName
        '
        Me.colLastName.DataPropertyName = "LastName"
        Me.colLastName.HeaderText = "Last Name"
        Me.colLastName.Name = "colLastName"
        Me.colLastName.ReadOnly = True
        Me.colLastName.Width = 80
        '
        'colFirstName
        '
        Me.colFirstName.DataPropertyName = "FirstName"
        Me.colFirstName.HeaderText = "First Name"
        Me.colFirstName.Name = "colFirstName"
        Me.colFirstName.ReadOnly = True
        Me.colFirstName.Width = 80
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
        Me.colLast4.HeaderText = "Last4"
        Me.colLast4.Name = "colLast4"
        Me.colLast4.ReadOnly = True
        Me.colLast4.Width = 50
        '
        'colExpire
        '
        Me.colExpire.DataPropertyName = "ExpDate"
        Me.colExpire.HeaderText = "Expire"
        Me.colExpire.Name = "colExpire"
        Me.colExpire.ReadOnly = True
        Me.colExpire.Width = 40
        '
        'colRoteNo
        '
        Me.colRoteNo.DataPropertyName = "CheckRoutingNumber"
        Me.colRoteNo.HeaderText = "Route#"
        Me.colRoteNo.Name = "colRoteNo"
        Me.colRoteNo.ReadOnly = True
        Me.colRoteNo.Width = 60
        '
        'colAcctNo
        '
        Me.colAcctNo.DataPropertyName = "AccountNumberLast4"
        Me.colAcctNo.HeaderText = "Acct#"
        Me.colAcctNo.Name = "colAcctNo"
        Me.colAcctNo.ReadOnly = True
        Me.colAcctNo.Width = 60
        '
        'colLimit
        '
        Me.colLimit.DataPropertyName = "Limit"
        DataGridViewCellStyle2.Format = "C2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.colLimit.DefaultCellStyle = DataGridViewCellStyle2
        Me.colLimit.HeaderText = "Limit"
        Me.colLimit.Name = "colLimit"
        Me.colLimit.Width = 50
        '
        'colqCheckID
        '
        Me.colqCheckID.DataPropertyName = "qCheckID"
        Me.colqCheckID.HeaderText = "qCheck ID"
        Me.colqCheckID.Name = "colqCheckID"
        Me.colqCheckID.ReadOnly = True
        Me.colqCheckID.Width = 60
        '
        'colAmount
        '
        Me.colAmount.DataPropertyName = "Amount"
        DataGridViewCellStyle3.Format = "C2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.colAmount.DefaultCellStyle = DataGridViewCellStyle3
        Me.colAmount.HeaderText = "Amount"
        Me.colAmount.Name = "colAmount"
        Me.colAmount.Width = 50
        '
        'colResult
        '
        Me.colResult.DataPropertyName = "Result"
        Me.colResult.HeaderText = "Result"
        Me.colResult.Name = "colResult"
        Me.colResult.ReadOnly = True
        Me.colResult.Width = 60
        '
        'colErrorMessage
        '
        Me.colErrorMessage.DataPropertyName = "ErrorMessage"
        Me.colErrorMessage.HeaderText = "Error Message / Trans Id"
        Me.colErrorMessage.Name = "colErrorMessage"
        Me.colErrorMessage.ReadOnly = True
        Me.colErrorMessage.Width = 60
        '
        'pnlHeader
        '
        Me.pnlHeader.Controls.Add(Me.txtBatchScreenPassword)
        Me.pnlHeader.Controls.Add(Me.txtBatchScreenClientCode)
        Me.pnlHeader.Controls.Add(Me.lblBatchScreenPassword)
        Me.pnlHeader.Controls.Add(Me.ToolStrip1)
        Me.pnlHeader.Controls.Add(Me.btnExit)
        Me.pnlHeader.Controls.Add(Me.btnProcessPayments)
        Me.pnlHeader.Controls.Add(Me.btnCreateQCheckID)
        Me.pnlHeader.Controls.Add(Me.lblBatchScreenClientCode)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(904, 71)
        Me.pnlHeader.TabIndex = 1
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnFirstItem, Me.btnPrevious, Me.btnNext, Me.btnLast, Me.ToolStripSeparator3})
        Me.ToolStrip1.Location = New System.Drawing.Point(248, 9)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(110, 25)
        Me.ToolStrip1.TabIndex = 18
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnFirstItem
        '
        Me.btnFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFirstItem.Image = CType(resources.GetObject("btnFirstItem.Image"), System.Drawing.Image)
        Me.btnFirstItem.Name = "btnFirstItem"
        Me.btnFirstItem.RightToLeftAutoMirrorImage = True
        Me.btnFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.btnFirstItem.Text = "Move first"
        '
        'btnPrevious
        '
        Me.btnPrevious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPrevious.Image = CType(resources.GetObject("btnPrevious.Image"), System.Drawing.Image)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.RightToLeftAutoMirrorImage = True
        Me.btnPrevious.Size = New System.Drawing.Size(23, 22)
        Me.btnPrevious.Text = "Move previous"
        '
        'btnNext
        '
        Me.btnNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNext.Image = CType(resources.GetObject("btnNext.Image"), System.Drawing.Image)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.RightToLeftAutoMirrorImage = True
        Me.btnNext.Size = New System.Drawing.Size(23, 22)
        Me.btnNext.Text = "Move next"
        '
        'btnLast
        '
        Me.btnLast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnLast.Image = CType(resources.GetObject("btnLast.Image"), System.Drawing.Image)
        Me.btnLast.Name = "btnLast"
        Me.btnLast.RightToLeftAutoMirrorImage = True
        Me.btnLast.Size = New System.Drawing.Size(23, 22)
        Me.btnLast.Text = "Move last"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnExit
        '
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(679, 7)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(79, 21)
        Me.btnExit.TabIndex = 17
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnProcessPayments
        '
        Me.btnProcessPayments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProcessPayments.Location = New System.Drawing.Point(530, 7)
        Me.btnProcessPayments.Name = "btnProcessPayments"
        Me.btnProcessPayments.Size = New System.Drawing.Size(143, 21)
        Me.btnProcessPayments.TabIndex = 16
        Me.btnProcessPayments.Text = "Process Payments"
        Me.btnProcessPayments.UseVisualStyleBackColor = True
        '
        'btnCreateQCheckID
        '
        Me.btnCreateQCheckID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreateQCheckID.Location = New System.Drawing.Point(381, 7)
        Me.btnCreateQCheckID.Name = "btnCreateQCheckID"
        Me.btnCreateQCheckID.Size = New System.Drawing.Size(143, 21)
        Me.btnCreateQCheckID.TabIndex = 15
        Me.btnCreateQCheckID.Text = "Create qCheck ID"
        Me.btnCreateQCheckID.UseVisualStyleBackColor = True
        '
        'lblBatchScreenClientCode
        '
        Me.lblBatchScreenClientCode.AutoSize = True
        Me.lblBatchScreenClientCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBatchScreenClientCode.Location = New System.Drawing.Point(9, 15)
        Me.lblBatchScreenClientCode.Name = "lblBatchScreenClientCode"
        Me.lblBatchScreenClientCode.Size = New System.Drawing.Size(72, 13)
        Me.lblBatchScreenClientCode.TabIndex = 9
        Me.lblBatchScreenClientCode.Text = "ClientCode:"
        '
        'pnlFooter
        '
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 441)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(904, 53)
        Me.pnlFooter.TabIndex = 0
        '
        'lblBatchScreenPassword
        '
        Me.lblBatchScreenPassword.AutoSize = True
        Me.lblBatchScreenPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBatchScreenPassword.Location = New System.Drawing.Point(12, 42)
        Me.lblBatchScreenPassword.Name = "lblBatchScreenPassword"
        Me.lblBatchScreenPassword.Size = New System.Drawing.Size(65, 13)
        Me.lblBatchScreenPassword.TabIndex = 20
        Me.lblBatchScreenPassword.Text = "Password:"
        '
        'txtBatchScreenClientCode
        '
        Me.txtBatchScreenClientCode.Location = New System.Drawing.Point(106, 13)
        Me.txtBatchScreenClientCode.Name = "txtBatchScreenClientCode"
        Me.txtBatchScreenClientCode.Size = New System.Drawing.Size(139, 20)
        Me.txtBatchScreenClientCode.TabIndex = 21
        '
        'txtBatchScreenPassword
        '
        Me.txtBatchScreenPassword.Location = New System.Drawing.Point(106, 42)
        Me.txtBatchScreenPassword.Name = "txtBatchScreenPassword"
        Me.txtBatchScreenPassword.Size = New System.Drawing.Size(145, 20)
        Me.txtBatchScreenPassword.TabIndex = 22
        Me.txtBatchScreenPassword.UseSystemPasswordChar = True
        '
        'frmBatchProcessing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(904, 494)
        Me.Controls.Add(Me.grd)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.pnlFooter)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBatchProcessing"
        Me.Text = "Batch Processing Screen"
        CType(Me.Bdrs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProcessingBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlHeader.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents lblBatchScreenClientCode As System.Windows.Forms.Label
    Friend WithEvents btnProcessPayments As System.Windows.Forms.Button
    Friend WithEvents btnCreateQCheckID As System.Windows.Forms.Button
    Friend WithEvents grd As System.Windows.Forms.DataGridView
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnPrevious As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnLast As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Bdrs As qCheck.Bdrs
    Friend WithEvents ProcessingBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colDBID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBidNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOrderNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLastName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFirstName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLast4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colExpire As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRoteNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAcctNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLimit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colqCheckID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colResult As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colErrorMessage As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtBatchScreenPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtBatchScreenClientCode As System.Windows.Forms.TextBox
    Friend WithEvents lblBatchScreenPassword As System.Windows.Forms.Label
End Class
