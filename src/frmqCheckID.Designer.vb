<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmqCheckID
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
        Me.pnlqCheckIdMode = New System.Windows.Forms.Panel()
        Me.pnlIdAddressInfo = New System.Windows.Forms.Panel()
        Me.txtIdPassword = New System.Windows.Forms.TextBox()
        Me.btnIdGetqCheckID = New System.Windows.Forms.Button()
        Me.LabelId11 = New System.Windows.Forms.Label()
        Me.txtIdClientCode = New System.Windows.Forms.TextBox()
        Me.LabelId10 = New System.Windows.Forms.Label()
        Me.pnlIdPayInfo = New System.Windows.Forms.Panel()
        Me.pnlIdCardInfo = New System.Windows.Forms.Panel()
        Me.txtIdCcnLastName = New System.Windows.Forms.TextBox()
        Me.LabelId999 = New System.Windows.Forms.Label()
        Me.txtIdCcnFirstName = New System.Windows.Forms.TextBox()
        Me.LabelId99 = New System.Windows.Forms.Label()
        Me.lblIdCcnType = New System.Windows.Forms.Label()
        Me.LabelId21 = New System.Windows.Forms.Label()
        Me.LabelId20 = New System.Windows.Forms.Label()
        Me.cboIdCcnExpYear = New System.Windows.Forms.ComboBox()
        Me.cboIdCcnExpMonth = New System.Windows.Forms.ComboBox()
        Me.LabelId19 = New System.Windows.Forms.Label()
        Me.txtIdCCN = New System.Windows.Forms.TextBox()
        Me.LabelId18 = New System.Windows.Forms.Label()
        Me.pnlIdStep2Header = New System.Windows.Forms.Panel()
        Me.txtIdBidNo = New System.Windows.Forms.TextBox()
        Me.txtIdOrderNumber = New System.Windows.Forms.TextBox()
        Me.LabelId4 = New System.Windows.Forms.Label()
        Me.LabelId3 = New System.Windows.Forms.Label()
        Me.txtIdCardLastName = New System.Windows.Forms.TextBox()
        Me.LabelId22 = New System.Windows.Forms.Label()
        Me.txtIdCardFirstName = New System.Windows.Forms.TextBox()
        Me.LabelId23 = New System.Windows.Forms.Label()
        Me.rbIdCreditCard = New System.Windows.Forms.RadioButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pnlqCheckIdMode.SuspendLayout()
        Me.pnlIdAddressInfo.SuspendLayout()
        Me.pnlIdPayInfo.SuspendLayout()
        Me.pnlIdCardInfo.SuspendLayout()
        Me.pnlIdStep2Header.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlqCheckIdMode
        '
        Me.pnlqCheckIdMode.BackColor = System.Drawing.SystemColors.Info
        Me.pnlqCheckIdMode.Controls.Add(Me.pnlIdAddressInfo)
        Me.pnlqCheckIdMode.Controls.Add(Me.pnlIdPayInfo)
        Me.pnlqCheckIdMode.Controls.Add(Me.pnlIdStep2Header)
        Me.pnlqCheckIdMode.Location = New System.Drawing.Point(5, 16)
        Me.pnlqCheckIdMode.Name = "pnlqCheckIdMode"
        Me.pnlqCheckIdMode.Size = New System.Drawing.Size(707, 360)
        Me.pnlqCheckIdMode.TabIndex = 44
        Me.pnlqCheckIdMode.Visible = False
        '
        'pnlIdAddressInfo
        '
        Me.pnlIdAddressInfo.Controls.Add(Me.txtIdPassword)
        Me.pnlIdAddressInfo.Controls.Add(Me.btnIdGetqCheckID)
        Me.pnlIdAddressInfo.Controls.Add(Me.LabelId11)
        Me.pnlIdAddressInfo.Controls.Add(Me.txtIdClientCode)
        Me.pnlIdAddressInfo.Controls.Add(Me.LabelId10)
        Me.pnlIdAddressInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlIdAddressInfo.Location = New System.Drawing.Point(0, 240)
        Me.pnlIdAddressInfo.Name = "pnlIdAddressInfo"
        Me.pnlIdAddressInfo.Size = New System.Drawing.Size(707, 76)
        Me.pnlIdAddressInfo.TabIndex = 39
        '
        'txtIdPassword
        '
        Me.txtIdPassword.Location = New System.Drawing.Point(85, 46)
        Me.txtIdPassword.MaxLength = 35
        Me.txtIdPassword.Name = "txtIdPassword"
        Me.txtIdPassword.Size = New System.Drawing.Size(185, 20)
        Me.txtIdPassword.TabIndex = 44
        '
        'btnIdGetqCheckID
        '
        Me.btnIdGetqCheckID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIdGetqCheckID.Location = New System.Drawing.Point(312, 19)
        Me.btnIdGetqCheckID.Name = "btnIdGetqCheckID"
        Me.btnIdGetqCheckID.Size = New System.Drawing.Size(191, 24)
        Me.btnIdGetqCheckID.TabIndex = 42
        Me.btnIdGetqCheckID.Text = "Get qCheck ID"
        Me.btnIdGetqCheckID.UseVisualStyleBackColor = True
        '
        'LabelId11
        '
        Me.LabelId11.AutoSize = True
        Me.LabelId11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelId11.Location = New System.Drawing.Point(3, 50)
        Me.LabelId11.Name = "LabelId11"
        Me.LabelId11.Size = New System.Drawing.Size(65, 13)
        Me.LabelId11.TabIndex = 43
        Me.LabelId11.Text = "Password:"
        '
        'txtIdClientCode
        '
        Me.txtIdClientCode.Location = New System.Drawing.Point(85, 19)
        Me.txtIdClientCode.MaxLength = 35
        Me.txtIdClientCode.Name = "txtIdClientCode"
        Me.txtIdClientCode.Size = New System.Drawing.Size(185, 20)
        Me.txtIdClientCode.TabIndex = 42
        '
        'LabelId10
        '
        Me.LabelId10.AutoSize = True
        Me.LabelId10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelId10.Location = New System.Drawing.Point(3, 22)
        Me.LabelId10.Name = "LabelId10"
        Me.LabelId10.Size = New System.Drawing.Size(76, 13)
        Me.LabelId10.TabIndex = 41
        Me.LabelId10.Text = "Client Code:"
        '
        'pnlIdPayInfo
        '
        Me.pnlIdPayInfo.Controls.Add(Me.pnlIdCardInfo)
        Me.pnlIdPayInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlIdPayInfo.Location = New System.Drawing.Point(0, 98)
        Me.pnlIdPayInfo.Name = "pnlIdPayInfo"
        Me.pnlIdPayInfo.Size = New System.Drawing.Size(707, 142)
        Me.pnlIdPayInfo.TabIndex = 37
        '
        'pnlIdCardInfo
        '
        Me.pnlIdCardInfo.Controls.Add(Me.txtIdCcnLastName)
        Me.pnlIdCardInfo.Controls.Add(Me.LabelId999)
        Me.pnlIdCardInfo.Controls.Add(Me.txtIdCcnFirstName)
        Me.pnlIdCardInfo.Controls.Add(Me.LabelId99)
        Me.pnlIdCardInfo.Controls.Add(Me.lblIdCcnType)
        Me.pnlIdCardInfo.Controls.Add(Me.LabelId21)
        Me.pnlIdCardInfo.Controls.Add(Me.LabelId20)
        Me.pnlIdCardInfo.Controls.Add(Me.cboIdCcnExpYear)
        Me.pnlIdCardInfo.Controls.Add(Me.cboIdCcnExpMonth)
        Me.pnlIdCardInfo.Controls.Add(Me.LabelId19)
        Me.pnlIdCardInfo.Controls.Add(Me.txtIdCCN)
        Me.pnlIdCardInfo.Controls.Add(Me.LabelId18)
        Me.pnlIdCardInfo.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlIdCardInfo.Location = New System.Drawing.Point(0, 0)
        Me.pnlIdCardInfo.Name = "pnlIdCardInfo"
        Me.pnlIdCardInfo.Size = New System.Drawing.Size(287, 142)
        Me.pnlIdCardInfo.TabIndex = 35
        '
        'txtIdCcnLastName
        '
        Me.txtIdCcnLastName.Location = New System.Drawing.Point(85, 108)
        Me.txtIdCcnLastName.MaxLength = 35
        Me.txtIdCcnLastName.Name = "txtIdCcnLastName"
        Me.txtIdCcnLastName.Size = New System.Drawing.Size(185, 20)
        Me.txtIdCcnLastName.TabIndex = 49
        '
        'LabelId999
        '
        Me.LabelId999.AutoSize = True
        Me.LabelId999.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelId999.Location = New System.Drawing.Point(12, 111)
        Me.LabelId999.Name = "LabelId999"
        Me.LabelId999.Size = New System.Drawing.Size(67, 13)
        Me.LabelId999.TabIndex = 48
        Me.LabelId999.Text = "Last Name"
        '
        'txtIdCcnFirstName
        '
        Me.txtIdCcnFirstName.Location = New System.Drawing.Point(85, 82)
        Me.txtIdCcnFirstName.MaxLength = 35
        Me.txtIdCcnFirstName.Name = "txtIdCcnFirstName"
        Me.txtIdCcnFirstName.Size = New System.Drawing.Size(185, 20)
        Me.txtIdCcnFirstName.TabIndex = 47
        '
        'LabelId99
        '
        Me.LabelId99.AutoSize = True
        Me.LabelId99.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelId99.Location = New System.Drawing.Point(12, 85)
        Me.LabelId99.Name = "LabelId99"
        Me.LabelId99.Size = New System.Drawing.Size(67, 13)
        Me.LabelId99.TabIndex = 46
        Me.LabelId99.Text = "First Name"
        '
        'lblIdCcnType
        '
        Me.lblIdCcnType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdCcnType.Location = New System.Drawing.Point(120, 62)
        Me.lblIdCcnType.Name = "lblIdCcnType"
        Me.lblIdCcnType.Size = New System.Drawing.Size(160, 13)
        Me.lblIdCcnType.TabIndex = 45
        Me.lblIdCcnType.Text = "Credit Card"
        Me.lblIdCcnType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelId21
        '
        Me.LabelId21.AutoSize = True
        Me.LabelId21.Location = New System.Drawing.Point(241, 38)
        Me.LabelId21.Name = "LabelId21"
        Me.LabelId21.Size = New System.Drawing.Size(33, 13)
        Me.LabelId21.TabIndex = 36
        Me.LabelId21.Text = "(year)"
        '
        'LabelId20
        '
        Me.LabelId20.AutoSize = True
        Me.LabelId20.Location = New System.Drawing.Point(73, 38)
        Me.LabelId20.Name = "LabelId20"
        Me.LabelId20.Size = New System.Drawing.Size(42, 13)
        Me.LabelId20.TabIndex = 35
        Me.LabelId20.Text = "(month)"
        '
        'cboIdCcnExpYear
        '
        Me.cboIdCcnExpYear.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboIdCcnExpYear.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboIdCcnExpYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIdCcnExpYear.FormattingEnabled = True
        Me.cboIdCcnExpYear.Location = New System.Drawing.Point(175, 35)
        Me.cboIdCcnExpYear.MaxLength = 4
        Me.cboIdCcnExpYear.Name = "cboIdCcnExpYear"
        Me.cboIdCcnExpYear.Size = New System.Drawing.Size(60, 21)
        Me.cboIdCcnExpYear.TabIndex = 34
        '
        'cboIdCcnExpMonth
        '
        Me.cboIdCcnExpMonth.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboIdCcnExpMonth.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboIdCcnExpMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIdCcnExpMonth.FormattingEnabled = True
        Me.cboIdCcnExpMonth.Location = New System.Drawing.Point(118, 35)
        Me.cboIdCcnExpMonth.MaxLength = 2
        Me.cboIdCcnExpMonth.Name = "cboIdCcnExpMonth"
        Me.cboIdCcnExpMonth.Size = New System.Drawing.Size(42, 21)
        Me.cboIdCcnExpMonth.TabIndex = 33
        '
        'LabelId19
        '
        Me.LabelId19.AutoSize = True
        Me.LabelId19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelId19.Location = New System.Drawing.Point(5, 38)
        Me.LabelId19.Name = "LabelId19"
        Me.LabelId19.Size = New System.Drawing.Size(72, 13)
        Me.LabelId19.TabIndex = 32
        Me.LabelId19.Text = "Expiration *"
        '
        'txtIdCCN
        '
        Me.txtIdCCN.Location = New System.Drawing.Point(95, 9)
        Me.txtIdCCN.MaxLength = 20
        Me.txtIdCCN.Name = "txtIdCCN"
        Me.txtIdCCN.Size = New System.Drawing.Size(185, 20)
        Me.txtIdCCN.TabIndex = 31
        '
        'LabelId18
        '
        Me.LabelId18.AutoSize = True
        Me.LabelId18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelId18.Location = New System.Drawing.Point(5, 12)
        Me.LabelId18.Name = "LabelId18"
        Me.LabelId18.Size = New System.Drawing.Size(89, 13)
        Me.LabelId18.TabIndex = 30
        Me.LabelId18.Text = "Card Number *"
        '
        'pnlIdStep2Header
        '
        Me.pnlIdStep2Header.Controls.Add(Me.txtIdBidNo)
        Me.pnlIdStep2Header.Controls.Add(Me.txtIdOrderNumber)
        Me.pnlIdStep2Header.Controls.Add(Me.LabelId4)
        Me.pnlIdStep2Header.Controls.Add(Me.LabelId3)
        Me.pnlIdStep2Header.Controls.Add(Me.txtIdCardLastName)
        Me.pnlIdStep2Header.Controls.Add(Me.LabelId22)
        Me.pnlIdStep2Header.Controls.Add(Me.txtIdCardFirstName)
        Me.pnlIdStep2Header.Controls.Add(Me.LabelId23)
        Me.pnlIdStep2Header.Controls.Add(Me.rbIdCreditCard)
        Me.pnlIdStep2Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlIdStep2Header.Location = New System.Drawing.Point(0, 0)
        Me.pnlIdStep2Header.Name = "pnlIdStep2Header"
        Me.pnlIdStep2Header.Size = New System.Drawing.Size(707, 98)
        Me.pnlIdStep2Header.TabIndex = 33
        '
        'txtIdBidNo
        '
        Me.txtIdBidNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtIdBidNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdBidNo.Location = New System.Drawing.Point(350, 28)
        Me.txtIdBidNo.MaxLength = 10
        Me.txtIdBidNo.Name = "txtIdBidNo"
        Me.txtIdBidNo.Size = New System.Drawing.Size(76, 20)
        Me.txtIdBidNo.TabIndex = 48
        Me.txtIdBidNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIdOrderNumber
        '
        Me.txtIdOrderNumber.Location = New System.Drawing.Point(442, 28)
        Me.txtIdOrderNumber.MaxLength = 10
        Me.txtIdOrderNumber.Name = "txtIdOrderNumber"
        Me.txtIdOrderNumber.Size = New System.Drawing.Size(76, 20)
        Me.txtIdOrderNumber.TabIndex = 47
        '
        'LabelId4
        '
        Me.LabelId4.AutoSize = True
        Me.LabelId4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelId4.Location = New System.Drawing.Point(439, 12)
        Me.LabelId4.Name = "LabelId4"
        Me.LabelId4.Size = New System.Drawing.Size(50, 13)
        Me.LabelId4.TabIndex = 46
        Me.LabelId4.Text = "Order #"
        '
        'LabelId3
        '
        Me.LabelId3.AutoSize = True
        Me.LabelId3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelId3.Location = New System.Drawing.Point(347, 12)
        Me.LabelId3.Name = "LabelId3"
        Me.LabelId3.Size = New System.Drawing.Size(76, 13)
        Me.LabelId3.TabIndex = 45
        Me.LabelId3.Text = "Bid Number:"
        '
        'txtIdCardLastName
        '
        Me.txtIdCardLastName.Location = New System.Drawing.Point(123, 31)
        Me.txtIdCardLastName.MaxLength = 35
        Me.txtIdCardLastName.Name = "txtIdCardLastName"
        Me.txtIdCardLastName.Size = New System.Drawing.Size(185, 20)
        Me.txtIdCardLastName.TabIndex = 44
        '
        'LabelId22
        '
        Me.LabelId22.AutoSize = True
        Me.LabelId22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelId22.Location = New System.Drawing.Point(40, 34)
        Me.LabelId22.Name = "LabelId22"
        Me.LabelId22.Size = New System.Drawing.Size(71, 13)
        Me.LabelId22.TabIndex = 43
        Me.LabelId22.Text = "Last Name "
        '
        'txtIdCardFirstName
        '
        Me.txtIdCardFirstName.Location = New System.Drawing.Point(123, 5)
        Me.txtIdCardFirstName.MaxLength = 35
        Me.txtIdCardFirstName.Name = "txtIdCardFirstName"
        Me.txtIdCardFirstName.Size = New System.Drawing.Size(185, 20)
        Me.txtIdCardFirstName.TabIndex = 42
        '
        'LabelId23
        '
        Me.LabelId23.AutoSize = True
        Me.LabelId23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelId23.Location = New System.Drawing.Point(40, 8)
        Me.LabelId23.Name = "LabelId23"
        Me.LabelId23.Size = New System.Drawing.Size(76, 13)
        Me.LabelId23.TabIndex = 41
        Me.LabelId23.Text = "First Name *"
        '
        'rbIdCreditCard
        '
        Me.rbIdCreditCard.AutoSize = True
        Me.rbIdCreditCard.Checked = True
        Me.rbIdCreditCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbIdCreditCard.ForeColor = System.Drawing.Color.Blue
        Me.rbIdCreditCard.Location = New System.Drawing.Point(50, 74)
        Me.rbIdCreditCard.Name = "rbIdCreditCard"
        Me.rbIdCreditCard.Size = New System.Drawing.Size(88, 17)
        Me.rbIdCreditCard.TabIndex = 11
        Me.rbIdCreditCard.TabStop = True
        Me.rbIdCreditCard.Text = "Credit Card"
        Me.rbIdCreditCard.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'frmqCheckID
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(716, 566)
        Me.Controls.Add(Me.pnlqCheckIdMode)
        Me.Name = "frmqCheckID"
        Me.Text = "qCheckID Mode"
        Me.pnlqCheckIdMode.ResumeLayout(False)
        Me.pnlIdAddressInfo.ResumeLayout(False)
        Me.pnlIdAddressInfo.PerformLayout()
        Me.pnlIdPayInfo.ResumeLayout(False)
        Me.pnlIdCardInfo.ResumeLayout(False)
        Me.pnlIdCardInfo.PerformLayout()
        Me.pnlIdStep2Header.ResumeLayout(False)
        Me.pnlIdStep2Header.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlqCheckIdMode As System.Windows.Forms.Panel
    Friend WithEvents btnIdGetqCheckID As System.Windows.Forms.Button
    Friend WithEvents pnlIdAddressInfo As System.Windows.Forms.Panel
    Friend WithEvents txtIdPassword As System.Windows.Forms.TextBox
    Friend WithEvents LabelId11 As System.Windows.Forms.Label
    Friend WithEvents txtIdClientCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelId10 As System.Windows.Forms.Label
    Friend WithEvents pnlIdPayInfo As System.Windows.Forms.Panel
    Friend WithEvents pnlIdCardInfo As System.Windows.Forms.Panel
    Friend WithEvents lblIdCcnType As System.Windows.Forms.Label
    Friend WithEvents LabelId21 As System.Windows.Forms.Label
    Friend WithEvents LabelId20 As System.Windows.Forms.Label
    Friend WithEvents cboIdCcnExpYear As System.Windows.Forms.ComboBox
    Friend WithEvents cboIdCcnExpMonth As System.Windows.Forms.ComboBox
    Friend WithEvents LabelId19 As System.Windows.Forms.Label
    Friend WithEvents txtIdCCN As System.Windows.Forms.TextBox
    Friend WithEvents LabelId18 As System.Windows.Forms.Label
    Friend WithEvents pnlIdStep2Header As System.Windows.Forms.Panel
    Friend WithEvents txtIdCardLastName As System.Windows.Forms.TextBox
    Friend WithEvents LabelId22 As System.Windows.Forms.Label
    Friend WithEvents txtIdCardFirstName As System.Windows.Forms.TextBox
    Friend WithEvents LabelId23 As System.Windows.Forms.Label
    Friend WithEvents rbIdCreditCard As System.Windows.Forms.RadioButton
    Friend WithEvents txtIdBidNo As System.Windows.Forms.TextBox
    Friend WithEvents txtIdOrderNumber As System.Windows.Forms.TextBox
    Friend WithEvents LabelId4 As System.Windows.Forms.Label
    Friend WithEvents LabelId3 As System.Windows.Forms.Label
    Friend WithEvents txtIdCcnLastName As System.Windows.Forms.TextBox
    Friend WithEvents LabelId999 As System.Windows.Forms.Label
    Friend WithEvents txtIdCcnFirstName As System.Windows.Forms.TextBox
    Friend WithEvents LabelId99 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
