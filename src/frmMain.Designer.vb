Partial Class frmMain
    Inherits cBaseForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.btnSmEnterBid = New System.Windows.Forms.Button()
        Me.pnlqCheckIdMode = New System.Windows.Forms.Panel()
        Me.pnlIdAddressInfo = New System.Windows.Forms.Panel()
        Me.txtIdPassword = New System.Windows.Forms.TextBox()
        Me.btnIdGetqCheckID = New System.Windows.Forms.Button()
        Me.LabelId11 = New System.Windows.Forms.Label()
        Me.txtIdClientCode = New System.Windows.Forms.TextBox()
        Me.LabelId10 = New System.Windows.Forms.Label()
        Me.pnlIdPayInfo = New System.Windows.Forms.Panel()
        Me.lblIdError = New System.Windows.Forms.Label()
        Me.pnlIdCardInfo = New System.Windows.Forms.Panel()
        Me.cboIdCcnExpYear = New System.Windows.Forms.TextBox()
        Me.cboIdCcnExpMonth = New System.Windows.Forms.TextBox()
        Me.picCashRegLiveCCType = New System.Windows.Forms.PictureBox()
        Me.txtIdCardLastName = New System.Windows.Forms.TextBox()
        Me.LabelId999 = New System.Windows.Forms.Label()
        Me.txtIdCardFirstName = New System.Windows.Forms.TextBox()
        Me.LabelId99 = New System.Windows.Forms.Label()
        Me.lblIdCcnType = New System.Windows.Forms.Label()
        Me.LabelId21 = New System.Windows.Forms.Label()
        Me.LabelId20 = New System.Windows.Forms.Label()
        Me.LabelId19 = New System.Windows.Forms.Label()
        Me.txtIdCCN = New System.Windows.Forms.TextBox()
        Me.lblIdCCN = New System.Windows.Forms.Label()
        Me.pnlIdStep2Header = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtIdBidNo = New System.Windows.Forms.TextBox()
        Me.txtIdOrderNumber = New System.Windows.Forms.TextBox()
        Me.LabelId4 = New System.Windows.Forms.Label()
        Me.LabelId3 = New System.Windows.Forms.Label()
        Me.txtIdLastName = New System.Windows.Forms.TextBox()
        Me.LabelId22 = New System.Windows.Forms.Label()
        Me.txtIdFirstName = New System.Windows.Forms.TextBox()
        Me.pnlQcheckStandard = New System.Windows.Forms.Panel()
        Me.pnlSmFooter = New System.Windows.Forms.Panel()
        Me.btnSmRegisterAttendee = New System.Windows.Forms.Button()
        Me.LabelSm25 = New System.Windows.Forms.Label()
        Me.LabelSm24 = New System.Windows.Forms.Label()
        Me.LabelSm17 = New System.Windows.Forms.Label()
        Me.pnlSmStep2 = New System.Windows.Forms.Panel()
        Me.pnlSmCardInfo = New System.Windows.Forms.Panel()
        Me.picAuctionCCType = New System.Windows.Forms.PictureBox()
        Me.lblSmError = New System.Windows.Forms.Label()
        Me.cboSmCcnExpYear = New System.Windows.Forms.TextBox()
        Me.cboSmCcnExpMonth = New System.Windows.Forms.TextBox()
        Me.lblSmCcnType = New System.Windows.Forms.Label()
        Me.txtSmCcnLastName = New System.Windows.Forms.TextBox()
        Me.LabelSm22 = New System.Windows.Forms.Label()
        Me.txtSmCcnFirstName = New System.Windows.Forms.TextBox()
        Me.lblFirstNameBottom = New System.Windows.Forms.Label()
        Me.LabelSm21 = New System.Windows.Forms.Label()
        Me.LabelSm20 = New System.Windows.Forms.Label()
        Me.LblSmCcnExpMonth = New System.Windows.Forms.Label()
        Me.txtSmCCN = New System.Windows.Forms.TextBox()
        Me.lblSmCCN = New System.Windows.Forms.Label()
        Me.pnlSmStep2Header = New System.Windows.Forms.Panel()
        Me.btnSmNoPaymentInformation = New System.Windows.Forms.Button()
        Me.LabelSm16 = New System.Windows.Forms.Label()
        Me.pnlSmqCheckBidderInfo = New System.Windows.Forms.Panel()
        Me.txtSmPhone = New System.Windows.Forms.MaskedTextBox()
        Me.pnlSmAddressData = New System.Windows.Forms.Panel()
        Me.cboSmCountry = New System.Windows.Forms.ComboBox()
        Me.LabelSm15 = New System.Windows.Forms.Label()
        Me.txtSmZip = New System.Windows.Forms.TextBox()
        Me.LabelSm14 = New System.Windows.Forms.Label()
        Me.cboSmStates = New System.Windows.Forms.ComboBox()
        Me.LabelSm13 = New System.Windows.Forms.Label()
        Me.txtSmCity = New System.Windows.Forms.TextBox()
        Me.LabelSm12 = New System.Windows.Forms.Label()
        Me.txtSmAddress2 = New System.Windows.Forms.TextBox()
        Me.LabelSm11 = New System.Windows.Forms.Label()
        Me.txtSmAddress1 = New System.Windows.Forms.TextBox()
        Me.LabelSm10 = New System.Windows.Forms.Label()
        Me.txtSmTableHost = New System.Windows.Forms.TextBox()
        Me.LabelSm9 = New System.Windows.Forms.Label()
        Me.txtSmEmail = New System.Windows.Forms.TextBox()
        Me.LabelSm8 = New System.Windows.Forms.Label()
        Me.LabelSm7 = New System.Windows.Forms.Label()
        Me.txtSmLastName = New System.Windows.Forms.TextBox()
        Me.LabelSm6 = New System.Windows.Forms.Label()
        Me.txtSmFirstName = New System.Windows.Forms.TextBox()
        Me.lblFirstNameTop = New System.Windows.Forms.Label()
        Me.pnlSmqCheckHeader = New System.Windows.Forms.Panel()
        Me.txtmainNextBidder = New System.Windows.Forms.TextBox()
        Me.lblMainNextBidder = New System.Windows.Forms.Label()
        Me.lblNewBidder = New System.Windows.Forms.Label()
        Me.txtSmSearchLastName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblSmOrSearchByLastName = New System.Windows.Forms.Label()
        Me.txtSmBidNo = New System.Windows.Forms.TextBox()
        Me.btnSmUseCardName = New System.Windows.Forms.Button()
        Me.btnSmStartOver = New System.Windows.Forms.Button()
        Me.LabelSm2 = New System.Windows.Forms.Label()
        Me.txtSmOrderNumber = New System.Windows.Forms.TextBox()
        Me.LabelSm4 = New System.Windows.Forms.Label()
        Me.LabelSm3 = New System.Windows.Forms.Label()
        Me.pnlNavLeft = New System.Windows.Forms.Panel()
        Me.btnViewReports = New System.Windows.Forms.Button()
        Me.btnOpenBatchScreen = New System.Windows.Forms.Button()
        Me.btnModifyBidders = New System.Windows.Forms.Button()
        Me.btnSetup = New System.Windows.Forms.Button()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.LabelSm1 = New System.Windows.Forms.Label()
        Me.pnlHeaderRight = New System.Windows.Forms.Panel()
        Me.pbHeaderRight = New System.Windows.Forms.PictureBox()
        Me.pnlHeaderLeft = New System.Windows.Forms.Panel()
        Me.pbHeaderLeft = New System.Windows.Forms.PictureBox()
        Me.pnlFooter = New System.Windows.Forms.Panel()
        Me.pnlLeftBottom = New System.Windows.Forms.Panel()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.tmrFormattingCCNumber = New System.Windows.Forms.Timer(Me.components)
        Me.pnlqCheckAnytime = New System.Windows.Forms.Panel()
        Me.btnAmStartOver = New System.Windows.Forms.Button()
        Me.pnlAmStep2Header = New System.Windows.Forms.Panel()
        Me.pnlAmStep4 = New System.Windows.Forms.Panel()
        Me.lblAmButtonText = New System.Windows.Forms.Label()
        Me.LabelAm24 = New System.Windows.Forms.Label()
        Me.btnAmStorePaymentInfo = New System.Windows.Forms.Button()
        Me.lblAmStep4 = New System.Windows.Forms.Label()
        Me.pnlAmAddressInfo = New System.Windows.Forms.Panel()
        Me.txtAmPhone = New System.Windows.Forms.MaskedTextBox()
        Me.cboAmCountry = New System.Windows.Forms.ComboBox()
        Me.LabelAm15 = New System.Windows.Forms.Label()
        Me.txtAmZip = New System.Windows.Forms.TextBox()
        Me.LabelAm14 = New System.Windows.Forms.Label()
        Me.txtAmEmail = New System.Windows.Forms.TextBox()
        Me.cboAmStates = New System.Windows.Forms.ComboBox()
        Me.LabelAm8 = New System.Windows.Forms.Label()
        Me.LabelAm13 = New System.Windows.Forms.Label()
        Me.txtAmCity = New System.Windows.Forms.TextBox()
        Me.LabelAm7 = New System.Windows.Forms.Label()
        Me.LabelAm12 = New System.Windows.Forms.Label()
        Me.txtAmAddress2 = New System.Windows.Forms.TextBox()
        Me.LabelAm11 = New System.Windows.Forms.Label()
        Me.txtAmAddress1 = New System.Windows.Forms.TextBox()
        Me.LabelAm10 = New System.Windows.Forms.Label()
        Me.lblAmStep3 = New System.Windows.Forms.Label()
        Me.pnlAmAmountStep2 = New System.Windows.Forms.Panel()
        Me.numAmAmount = New System.Windows.Forms.NumericUpDown()
        Me.lblAmStep2 = New System.Windows.Forms.Label()
        Me.pnlAmPayInfo = New System.Windows.Forms.Panel()
        Me.pnlAmCardInfo = New System.Windows.Forms.Panel()
        Me.lblAmError = New System.Windows.Forms.Label()
        Me.cboAmCcnExpYear = New System.Windows.Forms.TextBox()
        Me.cboAmCcnExpMonth = New System.Windows.Forms.TextBox()
        Me.picCashRegisterCCType = New System.Windows.Forms.PictureBox()
        Me.lblAmCcnType = New System.Windows.Forms.Label()
        Me.txtAmCardLastName = New System.Windows.Forms.TextBox()
        Me.LabelAm22 = New System.Windows.Forms.Label()
        Me.txtAmCardFirstName = New System.Windows.Forms.TextBox()
        Me.LabelAm23 = New System.Windows.Forms.Label()
        Me.LabelAm21 = New System.Windows.Forms.Label()
        Me.LabelAm20 = New System.Windows.Forms.Label()
        Me.LabelAm19 = New System.Windows.Forms.Label()
        Me.txtAmCCN = New System.Windows.Forms.TextBox()
        Me.lblAmCCN = New System.Windows.Forms.Label()
        Me.lblAmStep1 = New System.Windows.Forms.Label()
        Me.tmrTurnOffScanning = New System.Windows.Forms.Timer(Me.components)
        Me.pnlqCheckIdMode.SuspendLayout()
        Me.pnlIdAddressInfo.SuspendLayout()
        Me.pnlIdPayInfo.SuspendLayout()
        Me.pnlIdCardInfo.SuspendLayout()
        CType(Me.picCashRegLiveCCType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlIdStep2Header.SuspendLayout()
        Me.pnlQcheckStandard.SuspendLayout()
        Me.pnlSmFooter.SuspendLayout()
        Me.pnlSmStep2.SuspendLayout()
        Me.pnlSmCardInfo.SuspendLayout()
        CType(Me.picAuctionCCType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSmStep2Header.SuspendLayout()
        Me.pnlSmqCheckBidderInfo.SuspendLayout()
        Me.pnlSmAddressData.SuspendLayout()
        Me.pnlSmqCheckHeader.SuspendLayout()
        Me.pnlNavLeft.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        Me.pnlHeaderRight.SuspendLayout()
        CType(Me.pbHeaderRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeaderLeft.SuspendLayout()
        CType(Me.pbHeaderLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFooter.SuspendLayout()
        Me.pnlLeftBottom.SuspendLayout()
        Me.pnlqCheckAnytime.SuspendLayout()
        Me.pnlAmStep4.SuspendLayout()
        Me.pnlAmAddressInfo.SuspendLayout()
        Me.pnlAmAmountStep2.SuspendLayout()
        CType(Me.numAmAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAmPayInfo.SuspendLayout()
        Me.pnlAmCardInfo.SuspendLayout()
        CType(Me.picCashRegisterCCType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSmEnterBid
        '
        Me.btnSmEnterBid.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSmEnterBid.Location = New System.Drawing.Point(359, 25)
        Me.btnSmEnterBid.Name = "btnSmEnterBid"
        Me.btnSmEnterBid.Size = New System.Drawing.Size(75, 26)
        Me.btnSmEnterBid.TabIndex = 5
        Me.btnSmEnterBid.Text = "Enter"
        Me.btnSmEnterBid.UseVisualStyleBackColor = True
        '
        'pnlqCheckIdMode
        '
        Me.pnlqCheckIdMode.BackColor = System.Drawing.SystemColors.Info
        Me.pnlqCheckIdMode.Controls.Add(Me.pnlIdAddressInfo)
        Me.pnlqCheckIdMode.Controls.Add(Me.pnlIdPayInfo)
        Me.pnlqCheckIdMode.Controls.Add(Me.pnlIdStep2Header)
        Me.pnlqCheckIdMode.Location = New System.Drawing.Point(932, 113)
        Me.pnlqCheckIdMode.Name = "pnlqCheckIdMode"
        Me.pnlqCheckIdMode.Size = New System.Drawing.Size(763, 500)
        Me.pnlqCheckIdMode.TabIndex = 47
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
        Me.pnlIdAddressInfo.Location = New System.Drawing.Point(0, 257)
        Me.pnlIdAddressInfo.Name = "pnlIdAddressInfo"
        Me.pnlIdAddressInfo.Size = New System.Drawing.Size(763, 76)
        Me.pnlIdAddressInfo.TabIndex = 39
        '
        'txtIdPassword
        '
        Me.txtIdPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.txtIdPassword.Location = New System.Drawing.Point(104, 46)
        Me.txtIdPassword.MaxLength = 35
        Me.txtIdPassword.Name = "txtIdPassword"
        Me.txtIdPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtIdPassword.Size = New System.Drawing.Size(152, 24)
        Me.txtIdPassword.TabIndex = 44
        '
        'btnIdGetqCheckID
        '
        Me.btnIdGetqCheckID.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnIdGetqCheckID.Location = New System.Drawing.Point(417, 17)
        Me.btnIdGetqCheckID.Name = "btnIdGetqCheckID"
        Me.btnIdGetqCheckID.Size = New System.Drawing.Size(191, 31)
        Me.btnIdGetqCheckID.TabIndex = 42
        Me.btnIdGetqCheckID.Text = "Get qCheck ID"
        Me.btnIdGetqCheckID.UseVisualStyleBackColor = True
        '
        'LabelId11
        '
        Me.LabelId11.AutoSize = True
        Me.LabelId11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LabelId11.Location = New System.Drawing.Point(3, 50)
        Me.LabelId11.Name = "LabelId11"
        Me.LabelId11.Size = New System.Drawing.Size(88, 18)
        Me.LabelId11.TabIndex = 43
        Me.LabelId11.Text = "Password:"
        '
        'txtIdClientCode
        '
        Me.txtIdClientCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.txtIdClientCode.Location = New System.Drawing.Point(104, 19)
        Me.txtIdClientCode.MaxLength = 35
        Me.txtIdClientCode.Name = "txtIdClientCode"
        Me.txtIdClientCode.Size = New System.Drawing.Size(152, 24)
        Me.txtIdClientCode.TabIndex = 42
        '
        'LabelId10
        '
        Me.LabelId10.AutoSize = True
        Me.LabelId10.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LabelId10.Location = New System.Drawing.Point(3, 22)
        Me.LabelId10.Name = "LabelId10"
        Me.LabelId10.Size = New System.Drawing.Size(101, 18)
        Me.LabelId10.TabIndex = 41
        Me.LabelId10.Text = "Client Code:"
        '
        'pnlIdPayInfo
        '
        Me.pnlIdPayInfo.Controls.Add(Me.lblIdError)
        Me.pnlIdPayInfo.Controls.Add(Me.pnlIdCardInfo)
        Me.pnlIdPayInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlIdPayInfo.Location = New System.Drawing.Point(0, 98)
        Me.pnlIdPayInfo.Name = "pnlIdPayInfo"
        Me.pnlIdPayInfo.Size = New System.Drawing.Size(763, 159)
        Me.pnlIdPayInfo.TabIndex = 37
        '
        'lblIdError
        '
        Me.lblIdError.AutoSize = True
        Me.lblIdError.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdError.ForeColor = System.Drawing.Color.Red
        Me.lblIdError.Location = New System.Drawing.Point(362, 40)
        Me.lblIdError.Name = "lblIdError"
        Me.lblIdError.Size = New System.Drawing.Size(45, 17)
        Me.lblIdError.TabIndex = 49
        Me.lblIdError.Text = "Error"
        Me.lblIdError.Visible = False
        '
        'pnlIdCardInfo
        '
        Me.pnlIdCardInfo.Controls.Add(Me.cboIdCcnExpYear)
        Me.pnlIdCardInfo.Controls.Add(Me.cboIdCcnExpMonth)
        Me.pnlIdCardInfo.Controls.Add(Me.picCashRegLiveCCType)
        Me.pnlIdCardInfo.Controls.Add(Me.txtIdCardLastName)
        Me.pnlIdCardInfo.Controls.Add(Me.LabelId999)
        Me.pnlIdCardInfo.Controls.Add(Me.txtIdCardFirstName)
        Me.pnlIdCardInfo.Controls.Add(Me.LabelId99)
        Me.pnlIdCardInfo.Controls.Add(Me.lblIdCcnType)
        Me.pnlIdCardInfo.Controls.Add(Me.LabelId21)
        Me.pnlIdCardInfo.Controls.Add(Me.LabelId20)
        Me.pnlIdCardInfo.Controls.Add(Me.LabelId19)
        Me.pnlIdCardInfo.Controls.Add(Me.txtIdCCN)
        Me.pnlIdCardInfo.Controls.Add(Me.lblIdCCN)
        Me.pnlIdCardInfo.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlIdCardInfo.Location = New System.Drawing.Point(0, 0)
        Me.pnlIdCardInfo.Name = "pnlIdCardInfo"
        Me.pnlIdCardInfo.Size = New System.Drawing.Size(368, 159)
        Me.pnlIdCardInfo.TabIndex = 35
        '
        'cboIdCcnExpYear
        '
        Me.cboIdCcnExpYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboIdCcnExpYear.Location = New System.Drawing.Point(243, 37)
        Me.cboIdCcnExpYear.MaxLength = 2
        Me.cboIdCcnExpYear.Name = "cboIdCcnExpYear"
        Me.cboIdCcnExpYear.Size = New System.Drawing.Size(58, 24)
        Me.cboIdCcnExpYear.TabIndex = 22
        '
        'cboIdCcnExpMonth
        '
        Me.cboIdCcnExpMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboIdCcnExpMonth.Location = New System.Drawing.Point(166, 36)
        Me.cboIdCcnExpMonth.MaxLength = 2
        Me.cboIdCcnExpMonth.Name = "cboIdCcnExpMonth"
        Me.cboIdCcnExpMonth.Size = New System.Drawing.Size(58, 24)
        Me.cboIdCcnExpMonth.TabIndex = 21
        '
        'picCashRegLiveCCType
        '
        Me.picCashRegLiveCCType.Location = New System.Drawing.Point(257, 65)
        Me.picCashRegLiveCCType.Name = "picCashRegLiveCCType"
        Me.picCashRegLiveCCType.Size = New System.Drawing.Size(52, 28)
        Me.picCashRegLiveCCType.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCashRegLiveCCType.TabIndex = 43
        Me.picCashRegLiveCCType.TabStop = False
        '
        'txtIdCardLastName
        '
        Me.txtIdCardLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.txtIdCardLastName.Location = New System.Drawing.Point(124, 124)
        Me.txtIdCardLastName.MaxLength = 35
        Me.txtIdCardLastName.Name = "txtIdCardLastName"
        Me.txtIdCardLastName.Size = New System.Drawing.Size(185, 24)
        Me.txtIdCardLastName.TabIndex = 24
        '
        'LabelId999
        '
        Me.LabelId999.AutoSize = True
        Me.LabelId999.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LabelId999.Location = New System.Drawing.Point(12, 127)
        Me.LabelId999.Name = "LabelId999"
        Me.LabelId999.Size = New System.Drawing.Size(106, 18)
        Me.LabelId999.TabIndex = 48
        Me.LabelId999.Text = "Last Name: *"
        '
        'txtIdCardFirstName
        '
        Me.txtIdCardFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.txtIdCardFirstName.Location = New System.Drawing.Point(124, 98)
        Me.txtIdCardFirstName.MaxLength = 35
        Me.txtIdCardFirstName.Name = "txtIdCardFirstName"
        Me.txtIdCardFirstName.Size = New System.Drawing.Size(185, 24)
        Me.txtIdCardFirstName.TabIndex = 23
        '
        'LabelId99
        '
        Me.LabelId99.AutoSize = True
        Me.LabelId99.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LabelId99.Location = New System.Drawing.Point(12, 101)
        Me.LabelId99.Name = "LabelId99"
        Me.LabelId99.Size = New System.Drawing.Size(101, 18)
        Me.LabelId99.TabIndex = 46
        Me.LabelId99.Text = "First Name: "
        '
        'lblIdCcnType
        '
        Me.lblIdCcnType.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblIdCcnType.Location = New System.Drawing.Point(96, 62)
        Me.lblIdCcnType.Name = "lblIdCcnType"
        Me.lblIdCcnType.Size = New System.Drawing.Size(160, 18)
        Me.lblIdCcnType.TabIndex = 45
        Me.lblIdCcnType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelId21
        '
        Me.LabelId21.AutoSize = True
        Me.LabelId21.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LabelId21.Location = New System.Drawing.Point(304, 38)
        Me.LabelId21.Name = "LabelId21"
        Me.LabelId21.Size = New System.Drawing.Size(52, 18)
        Me.LabelId21.TabIndex = 36
        Me.LabelId21.Text = "(year)"
        '
        'LabelId20
        '
        Me.LabelId20.AutoSize = True
        Me.LabelId20.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LabelId20.Location = New System.Drawing.Point(102, 38)
        Me.LabelId20.Name = "LabelId20"
        Me.LabelId20.Size = New System.Drawing.Size(67, 18)
        Me.LabelId20.TabIndex = 35
        Me.LabelId20.Text = "(month)"
        '
        'LabelId19
        '
        Me.LabelId19.AutoSize = True
        Me.LabelId19.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LabelId19.Location = New System.Drawing.Point(5, 38)
        Me.LabelId19.Name = "LabelId19"
        Me.LabelId19.Size = New System.Drawing.Size(100, 18)
        Me.LabelId19.TabIndex = 32
        Me.LabelId19.Text = "Expiration: *"
        '
        'txtIdCCN
        '
        Me.txtIdCCN.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.txtIdCCN.Location = New System.Drawing.Point(124, 9)
        Me.txtIdCCN.MaxLength = 110
        Me.txtIdCCN.Name = "txtIdCCN"
        Me.txtIdCCN.Size = New System.Drawing.Size(185, 24)
        Me.txtIdCCN.TabIndex = 0
        '
        'lblIdCCN
        '
        Me.lblIdCCN.AutoSize = True
        Me.lblIdCCN.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblIdCCN.Location = New System.Drawing.Point(5, 12)
        Me.lblIdCCN.Name = "lblIdCCN"
        Me.lblIdCCN.Size = New System.Drawing.Size(125, 18)
        Me.lblIdCCN.TabIndex = 30
        Me.lblIdCCN.Text = "Card Number: *"
        '
        'pnlIdStep2Header
        '
        Me.pnlIdStep2Header.Controls.Add(Me.Label2)
        Me.pnlIdStep2Header.Controls.Add(Me.txtIdBidNo)
        Me.pnlIdStep2Header.Controls.Add(Me.txtIdOrderNumber)
        Me.pnlIdStep2Header.Controls.Add(Me.LabelId4)
        Me.pnlIdStep2Header.Controls.Add(Me.LabelId3)
        Me.pnlIdStep2Header.Controls.Add(Me.txtIdLastName)
        Me.pnlIdStep2Header.Controls.Add(Me.LabelId22)
        Me.pnlIdStep2Header.Controls.Add(Me.txtIdFirstName)
        Me.pnlIdStep2Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlIdStep2Header.Location = New System.Drawing.Point(0, 0)
        Me.pnlIdStep2Header.Name = "pnlIdStep2Header"
        Me.pnlIdStep2Header.Size = New System.Drawing.Size(763, 98)
        Me.pnlIdStep2Header.TabIndex = 33
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(40, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 18)
        Me.Label2.TabIndex = 49
        Me.Label2.Text = "First Name:"
        '
        'txtIdBidNo
        '
        Me.txtIdBidNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtIdBidNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.txtIdBidNo.Location = New System.Drawing.Point(390, 28)
        Me.txtIdBidNo.MaxLength = 10
        Me.txtIdBidNo.Name = "txtIdBidNo"
        Me.txtIdBidNo.ReadOnly = True
        Me.txtIdBidNo.Size = New System.Drawing.Size(76, 24)
        Me.txtIdBidNo.TabIndex = 48
        Me.txtIdBidNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIdOrderNumber
        '
        Me.txtIdOrderNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.txtIdOrderNumber.Location = New System.Drawing.Point(488, 28)
        Me.txtIdOrderNumber.MaxLength = 10
        Me.txtIdOrderNumber.Name = "txtIdOrderNumber"
        Me.txtIdOrderNumber.ReadOnly = True
        Me.txtIdOrderNumber.Size = New System.Drawing.Size(76, 24)
        Me.txtIdOrderNumber.TabIndex = 47
        Me.txtIdOrderNumber.Visible = False
        '
        'LabelId4
        '
        Me.LabelId4.AutoSize = True
        Me.LabelId4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LabelId4.Location = New System.Drawing.Point(485, 9)
        Me.LabelId4.Name = "LabelId4"
        Me.LabelId4.Size = New System.Drawing.Size(70, 18)
        Me.LabelId4.TabIndex = 46
        Me.LabelId4.Text = "Order #:"
        Me.LabelId4.Visible = False
        '
        'LabelId3
        '
        Me.LabelId3.AutoSize = True
        Me.LabelId3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LabelId3.Location = New System.Drawing.Point(387, 9)
        Me.LabelId3.Name = "LabelId3"
        Me.LabelId3.Size = New System.Drawing.Size(101, 18)
        Me.LabelId3.TabIndex = 45
        Me.LabelId3.Text = "Bid Number:"
        '
        'txtIdLastName
        '
        Me.txtIdLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.txtIdLastName.Location = New System.Drawing.Point(150, 31)
        Me.txtIdLastName.MaxLength = 35
        Me.txtIdLastName.Name = "txtIdLastName"
        Me.txtIdLastName.Size = New System.Drawing.Size(185, 24)
        Me.txtIdLastName.TabIndex = 44
        '
        'LabelId22
        '
        Me.LabelId22.AutoSize = True
        Me.LabelId22.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LabelId22.Location = New System.Drawing.Point(40, 34)
        Me.LabelId22.Name = "LabelId22"
        Me.LabelId22.Size = New System.Drawing.Size(106, 18)
        Me.LabelId22.TabIndex = 43
        Me.LabelId22.Text = "Last Name: *"
        '
        'txtIdFirstName
        '
        Me.txtIdFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.txtIdFirstName.Location = New System.Drawing.Point(150, 5)
        Me.txtIdFirstName.MaxLength = 35
        Me.txtIdFirstName.Name = "txtIdFirstName"
        Me.txtIdFirstName.Size = New System.Drawing.Size(185, 24)
        Me.txtIdFirstName.TabIndex = 42
        '
        'pnlQcheckStandard
        '
        Me.pnlQcheckStandard.AutoScroll = True
        Me.pnlQcheckStandard.BackColor = System.Drawing.SystemColors.Info
        Me.pnlQcheckStandard.Controls.Add(Me.pnlSmFooter)
        Me.pnlQcheckStandard.Controls.Add(Me.pnlSmStep2)
        Me.pnlQcheckStandard.Controls.Add(Me.pnlSmqCheckBidderInfo)
        Me.pnlQcheckStandard.Controls.Add(Me.pnlSmqCheckHeader)
        Me.pnlQcheckStandard.Location = New System.Drawing.Point(201, 102)
        Me.pnlQcheckStandard.Name = "pnlQcheckStandard"
        Me.pnlQcheckStandard.Size = New System.Drawing.Size(729, 600)
        Me.pnlQcheckStandard.TabIndex = 6
        '
        'pnlSmFooter
        '
        Me.pnlSmFooter.Controls.Add(Me.btnSmRegisterAttendee)
        Me.pnlSmFooter.Controls.Add(Me.LabelSm25)
        Me.pnlSmFooter.Controls.Add(Me.LabelSm24)
        Me.pnlSmFooter.Controls.Add(Me.LabelSm17)
        Me.pnlSmFooter.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSmFooter.Location = New System.Drawing.Point(0, 442)
        Me.pnlSmFooter.Name = "pnlSmFooter"
        Me.pnlSmFooter.Size = New System.Drawing.Size(729, 77)
        Me.pnlSmFooter.TabIndex = 3
        '
        'btnSmRegisterAttendee
        '
        Me.btnSmRegisterAttendee.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSmRegisterAttendee.Location = New System.Drawing.Point(532, 39)
        Me.btnSmRegisterAttendee.Name = "btnSmRegisterAttendee"
        Me.btnSmRegisterAttendee.Size = New System.Drawing.Size(163, 30)
        Me.btnSmRegisterAttendee.TabIndex = 6
        Me.btnSmRegisterAttendee.Text = "Register Attendee"
        Me.btnSmRegisterAttendee.UseVisualStyleBackColor = True
        '
        'LabelSm25
        '
        Me.LabelSm25.AutoSize = True
        Me.LabelSm25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSm25.Location = New System.Drawing.Point(14, 47)
        Me.LabelSm25.Name = "LabelSm25"
        Me.LabelSm25.Size = New System.Drawing.Size(226, 15)
        Me.LabelSm25.TabIndex = 11
        Me.LabelSm25.Text = "** Required Field if No Card Given"
        '
        'LabelSm24
        '
        Me.LabelSm24.AutoSize = True
        Me.LabelSm24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSm24.Location = New System.Drawing.Point(21, 26)
        Me.LabelSm24.Name = "LabelSm24"
        Me.LabelSm24.Size = New System.Drawing.Size(246, 15)
        Me.LabelSm24.TabIndex = 10
        Me.LabelSm24.Text = "* Required Field to Register Attendee"
        '
        'LabelSm17
        '
        Me.LabelSm17.AutoSize = True
        Me.LabelSm17.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelSm17.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSm17.ForeColor = System.Drawing.Color.Blue
        Me.LabelSm17.Location = New System.Drawing.Point(0, 0)
        Me.LabelSm17.Name = "LabelSm17"
        Me.LabelSm17.Size = New System.Drawing.Size(549, 18)
        Me.LabelSm17.TabIndex = 9
        Me.LabelSm17.Text = "Step 3: To Register the Attendee's Payment Info Click Register Attendee"
        '
        'pnlSmStep2
        '
        Me.pnlSmStep2.Controls.Add(Me.pnlSmCardInfo)
        Me.pnlSmStep2.Controls.Add(Me.pnlSmStep2Header)
        Me.pnlSmStep2.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSmStep2.Location = New System.Drawing.Point(0, 248)
        Me.pnlSmStep2.Name = "pnlSmStep2"
        Me.pnlSmStep2.Size = New System.Drawing.Size(729, 194)
        Me.pnlSmStep2.TabIndex = 2
        '
        'pnlSmCardInfo
        '
        Me.pnlSmCardInfo.Controls.Add(Me.picAuctionCCType)
        Me.pnlSmCardInfo.Controls.Add(Me.lblSmError)
        Me.pnlSmCardInfo.Controls.Add(Me.cboSmCcnExpYear)
        Me.pnlSmCardInfo.Controls.Add(Me.cboSmCcnExpMonth)
        Me.pnlSmCardInfo.Controls.Add(Me.lblSmCcnType)
        Me.pnlSmCardInfo.Controls.Add(Me.txtSmCcnLastName)
        Me.pnlSmCardInfo.Controls.Add(Me.LabelSm22)
        Me.pnlSmCardInfo.Controls.Add(Me.txtSmCcnFirstName)
        Me.pnlSmCardInfo.Controls.Add(Me.lblFirstNameBottom)
        Me.pnlSmCardInfo.Controls.Add(Me.LabelSm21)
        Me.pnlSmCardInfo.Controls.Add(Me.LabelSm20)
        Me.pnlSmCardInfo.Controls.Add(Me.LblSmCcnExpMonth)
        Me.pnlSmCardInfo.Controls.Add(Me.txtSmCCN)
        Me.pnlSmCardInfo.Controls.Add(Me.lblSmCCN)
        Me.pnlSmCardInfo.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlSmCardInfo.Location = New System.Drawing.Point(0, 45)
        Me.pnlSmCardInfo.Name = "pnlSmCardInfo"
        Me.pnlSmCardInfo.Size = New System.Drawing.Size(478, 149)
        Me.pnlSmCardInfo.TabIndex = 34
        '
        'picAuctionCCType
        '
        Me.picAuctionCCType.Location = New System.Drawing.Point(419, 8)
        Me.picAuctionCCType.Name = "picAuctionCCType"
        Me.picAuctionCCType.Size = New System.Drawing.Size(52, 28)
        Me.picAuctionCCType.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picAuctionCCType.TabIndex = 49
        Me.picAuctionCCType.TabStop = False
        '
        'lblSmError
        '
        Me.lblSmError.AutoSize = True
        Me.lblSmError.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSmError.ForeColor = System.Drawing.Color.Red
        Me.lblSmError.Location = New System.Drawing.Point(332, 39)
        Me.lblSmError.Name = "lblSmError"
        Me.lblSmError.Size = New System.Drawing.Size(45, 17)
        Me.lblSmError.TabIndex = 43
        Me.lblSmError.Text = "Error"
        Me.lblSmError.Visible = False
        '
        'cboSmCcnExpYear
        '
        Me.cboSmCcnExpYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSmCcnExpYear.Location = New System.Drawing.Point(223, 36)
        Me.cboSmCcnExpYear.MaxLength = 2
        Me.cboSmCcnExpYear.Name = "cboSmCcnExpYear"
        Me.cboSmCcnExpYear.Size = New System.Drawing.Size(56, 24)
        Me.cboSmCcnExpYear.TabIndex = 35
        '
        'cboSmCcnExpMonth
        '
        Me.cboSmCcnExpMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSmCcnExpMonth.Location = New System.Drawing.Point(169, 36)
        Me.cboSmCcnExpMonth.MaxLength = 2
        Me.cboSmCcnExpMonth.Name = "cboSmCcnExpMonth"
        Me.cboSmCcnExpMonth.Size = New System.Drawing.Size(41, 24)
        Me.cboSmCcnExpMonth.TabIndex = 34
        '
        'lblSmCcnType
        '
        Me.lblSmCcnType.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSmCcnType.Location = New System.Drawing.Point(320, 10)
        Me.lblSmCcnType.Name = "lblSmCcnType"
        Me.lblSmCcnType.Size = New System.Drawing.Size(93, 22)
        Me.lblSmCcnType.TabIndex = 41
        Me.lblSmCcnType.Text = "Credit Card"
        Me.lblSmCcnType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSmCcnLastName
        '
        Me.txtSmCcnLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSmCcnLastName.Location = New System.Drawing.Point(136, 88)
        Me.txtSmCcnLastName.MaxLength = 35
        Me.txtSmCcnLastName.Name = "txtSmCcnLastName"
        Me.txtSmCcnLastName.Size = New System.Drawing.Size(185, 24)
        Me.txtSmCcnLastName.TabIndex = 40
        '
        'LabelSm22
        '
        Me.LabelSm22.AutoSize = True
        Me.LabelSm22.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSm22.Location = New System.Drawing.Point(12, 91)
        Me.LabelSm22.Name = "LabelSm22"
        Me.LabelSm22.Size = New System.Drawing.Size(106, 18)
        Me.LabelSm22.TabIndex = 39
        Me.LabelSm22.Text = "Last Name: *"
        '
        'txtSmCcnFirstName
        '
        Me.txtSmCcnFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSmCcnFirstName.Location = New System.Drawing.Point(135, 63)
        Me.txtSmCcnFirstName.MaxLength = 35
        Me.txtSmCcnFirstName.Name = "txtSmCcnFirstName"
        Me.txtSmCcnFirstName.Size = New System.Drawing.Size(185, 24)
        Me.txtSmCcnFirstName.TabIndex = 38
        '
        'lblFirstNameBottom
        '
        Me.lblFirstNameBottom.AutoSize = True
        Me.lblFirstNameBottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirstNameBottom.Location = New System.Drawing.Point(12, 65)
        Me.lblFirstNameBottom.Name = "lblFirstNameBottom"
        Me.lblFirstNameBottom.Size = New System.Drawing.Size(101, 18)
        Me.lblFirstNameBottom.TabIndex = 37
        Me.lblFirstNameBottom.Text = "First Name: "
        '
        'LabelSm21
        '
        Me.LabelSm21.AutoSize = True
        Me.LabelSm21.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSm21.Location = New System.Drawing.Point(281, 38)
        Me.LabelSm21.Name = "LabelSm21"
        Me.LabelSm21.Size = New System.Drawing.Size(52, 18)
        Me.LabelSm21.TabIndex = 36
        Me.LabelSm21.Text = "(year)"
        '
        'LabelSm20
        '
        Me.LabelSm20.AutoSize = True
        Me.LabelSm20.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSm20.Location = New System.Drawing.Point(103, 39)
        Me.LabelSm20.Name = "LabelSm20"
        Me.LabelSm20.Size = New System.Drawing.Size(67, 18)
        Me.LabelSm20.TabIndex = 35
        Me.LabelSm20.Text = "(month)"
        '
        'LblSmCcnExpMonth
        '
        Me.LblSmCcnExpMonth.AutoSize = True
        Me.LblSmCcnExpMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSmCcnExpMonth.Location = New System.Drawing.Point(5, 38)
        Me.LblSmCcnExpMonth.Name = "LblSmCcnExpMonth"
        Me.LblSmCcnExpMonth.Size = New System.Drawing.Size(100, 18)
        Me.LblSmCcnExpMonth.TabIndex = 32
        Me.LblSmCcnExpMonth.Text = "Expiration: *"
        '
        'txtSmCCN
        '
        Me.txtSmCCN.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSmCCN.Location = New System.Drawing.Point(134, 9)
        Me.txtSmCCN.MaxLength = 110
        Me.txtSmCCN.Name = "txtSmCCN"
        Me.txtSmCCN.Size = New System.Drawing.Size(185, 24)
        Me.txtSmCCN.TabIndex = 31
        '
        'lblSmCCN
        '
        Me.lblSmCCN.AutoSize = True
        Me.lblSmCCN.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSmCCN.Location = New System.Drawing.Point(5, 12)
        Me.lblSmCCN.Name = "lblSmCCN"
        Me.lblSmCCN.Size = New System.Drawing.Size(125, 18)
        Me.lblSmCCN.TabIndex = 30
        Me.lblSmCCN.Text = "Card Number: *"
        '
        'pnlSmStep2Header
        '
        Me.pnlSmStep2Header.Controls.Add(Me.btnSmNoPaymentInformation)
        Me.pnlSmStep2Header.Controls.Add(Me.LabelSm16)
        Me.pnlSmStep2Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSmStep2Header.Location = New System.Drawing.Point(0, 0)
        Me.pnlSmStep2Header.Name = "pnlSmStep2Header"
        Me.pnlSmStep2Header.Size = New System.Drawing.Size(729, 45)
        Me.pnlSmStep2Header.TabIndex = 32
        '
        'btnSmNoPaymentInformation
        '
        Me.btnSmNoPaymentInformation.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSmNoPaymentInformation.Location = New System.Drawing.Point(532, 17)
        Me.btnSmNoPaymentInformation.Name = "btnSmNoPaymentInformation"
        Me.btnSmNoPaymentInformation.Size = New System.Drawing.Size(163, 30)
        Me.btnSmNoPaymentInformation.TabIndex = 6
        Me.btnSmNoPaymentInformation.TabStop = False
        Me.btnSmNoPaymentInformation.Text = "No Payment Info"
        Me.btnSmNoPaymentInformation.UseVisualStyleBackColor = True
        '
        'LabelSm16
        '
        Me.LabelSm16.AutoSize = True
        Me.LabelSm16.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelSm16.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSm16.ForeColor = System.Drawing.Color.Blue
        Me.LabelSm16.Location = New System.Drawing.Point(0, 0)
        Me.LabelSm16.Name = "LabelSm16"
        Me.LabelSm16.Size = New System.Drawing.Size(591, 18)
        Me.LabelSm16.TabIndex = 13
        Me.LabelSm16.Text = "Step 2: Collect the Attendee's Payment Info* or Click No Payment Information"
        '
        'pnlSmqCheckBidderInfo
        '
        Me.pnlSmqCheckBidderInfo.Controls.Add(Me.txtSmPhone)
        Me.pnlSmqCheckBidderInfo.Controls.Add(Me.pnlSmAddressData)
        Me.pnlSmqCheckBidderInfo.Controls.Add(Me.txtSmTableHost)
        Me.pnlSmqCheckBidderInfo.Controls.Add(Me.LabelSm9)
        Me.pnlSmqCheckBidderInfo.Controls.Add(Me.txtSmEmail)
        Me.pnlSmqCheckBidderInfo.Controls.Add(Me.LabelSm8)
        Me.pnlSmqCheckBidderInfo.Controls.Add(Me.LabelSm7)
        Me.pnlSmqCheckBidderInfo.Controls.Add(Me.txtSmLastName)
        Me.pnlSmqCheckBidderInfo.Controls.Add(Me.LabelSm6)
        Me.pnlSmqCheckBidderInfo.Controls.Add(Me.txtSmFirstName)
        Me.pnlSmqCheckBidderInfo.Controls.Add(Me.lblFirstNameTop)
        Me.pnlSmqCheckBidderInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSmqCheckBidderInfo.Location = New System.Drawing.Point(0, 100)
        Me.pnlSmqCheckBidderInfo.Name = "pnlSmqCheckBidderInfo"
        Me.pnlSmqCheckBidderInfo.Size = New System.Drawing.Size(729, 148)
        Me.pnlSmqCheckBidderInfo.TabIndex = 1
        '
        'txtSmPhone
        '
        Me.txtSmPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSmPhone.Location = New System.Drawing.Point(118, 62)
        Me.txtSmPhone.Mask = "(999) 000-0000"
        Me.txtSmPhone.Name = "txtSmPhone"
        Me.txtSmPhone.Size = New System.Drawing.Size(185, 24)
        Me.txtSmPhone.TabIndex = 8
        Me.txtSmPhone.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'pnlSmAddressData
        '
        Me.pnlSmAddressData.Controls.Add(Me.cboSmCountry)
        Me.pnlSmAddressData.Controls.Add(Me.LabelSm15)
        Me.pnlSmAddressData.Controls.Add(Me.txtSmZip)
        Me.pnlSmAddressData.Controls.Add(Me.LabelSm14)
        Me.pnlSmAddressData.Controls.Add(Me.cboSmStates)
        Me.pnlSmAddressData.Controls.Add(Me.LabelSm13)
        Me.pnlSmAddressData.Controls.Add(Me.txtSmCity)
        Me.pnlSmAddressData.Controls.Add(Me.LabelSm12)
        Me.pnlSmAddressData.Controls.Add(Me.txtSmAddress2)
        Me.pnlSmAddressData.Controls.Add(Me.LabelSm11)
        Me.pnlSmAddressData.Controls.Add(Me.txtSmAddress1)
        Me.pnlSmAddressData.Controls.Add(Me.LabelSm10)
        Me.pnlSmAddressData.Location = New System.Drawing.Point(304, 3)
        Me.pnlSmAddressData.Name = "pnlSmAddressData"
        Me.pnlSmAddressData.Size = New System.Drawing.Size(400, 139)
        Me.pnlSmAddressData.TabIndex = 14
        '
        'cboSmCountry
        '
        Me.cboSmCountry.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboSmCountry.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSmCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSmCountry.FormattingEnabled = True
        Me.cboSmCountry.Location = New System.Drawing.Point(322, 86)
        Me.cboSmCountry.Name = "cboSmCountry"
        Me.cboSmCountry.Size = New System.Drawing.Size(69, 26)
        Me.cboSmCountry.TabIndex = 37
        '
        'LabelSm15
        '
        Me.LabelSm15.AutoSize = True
        Me.LabelSm15.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSm15.Location = New System.Drawing.Point(253, 90)
        Me.LabelSm15.Name = "LabelSm15"
        Me.LabelSm15.Size = New System.Drawing.Size(72, 18)
        Me.LabelSm15.TabIndex = 36
        Me.LabelSm15.Text = "Country:"
        '
        'txtSmZip
        '
        Me.txtSmZip.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSmZip.Location = New System.Drawing.Point(171, 87)
        Me.txtSmZip.MaxLength = 10
        Me.txtSmZip.Name = "txtSmZip"
        Me.txtSmZip.Size = New System.Drawing.Size(82, 24)
        Me.txtSmZip.TabIndex = 35
        '
        'LabelSm14
        '
        Me.LabelSm14.AutoSize = True
        Me.LabelSm14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSm14.Location = New System.Drawing.Point(125, 89)
        Me.LabelSm14.Name = "LabelSm14"
        Me.LabelSm14.Size = New System.Drawing.Size(36, 18)
        Me.LabelSm14.TabIndex = 34
        Me.LabelSm14.Text = "Zip:"
        '
        'cboSmStates
        '
        Me.cboSmStates.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboSmStates.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSmStates.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSmStates.FormattingEnabled = True
        Me.cboSmStates.Location = New System.Drawing.Point(66, 86)
        Me.cboSmStates.MaxLength = 2
        Me.cboSmStates.Name = "cboSmStates"
        Me.cboSmStates.Size = New System.Drawing.Size(57, 26)
        Me.cboSmStates.TabIndex = 33
        '
        'LabelSm13
        '
        Me.LabelSm13.AutoSize = True
        Me.LabelSm13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSm13.Location = New System.Drawing.Point(18, 89)
        Me.LabelSm13.Name = "LabelSm13"
        Me.LabelSm13.Size = New System.Drawing.Size(52, 18)
        Me.LabelSm13.TabIndex = 32
        Me.LabelSm13.Text = "State:"
        '
        'txtSmCity
        '
        Me.txtSmCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSmCity.Location = New System.Drawing.Point(121, 61)
        Me.txtSmCity.MaxLength = 35
        Me.txtSmCity.Name = "txtSmCity"
        Me.txtSmCity.Size = New System.Drawing.Size(270, 24)
        Me.txtSmCity.TabIndex = 31
        '
        'LabelSm12
        '
        Me.LabelSm12.AutoSize = True
        Me.LabelSm12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSm12.Location = New System.Drawing.Point(18, 61)
        Me.LabelSm12.Name = "LabelSm12"
        Me.LabelSm12.Size = New System.Drawing.Size(42, 18)
        Me.LabelSm12.TabIndex = 30
        Me.LabelSm12.Text = "City:"
        '
        'txtSmAddress2
        '
        Me.txtSmAddress2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSmAddress2.Location = New System.Drawing.Point(121, 35)
        Me.txtSmAddress2.MaxLength = 35
        Me.txtSmAddress2.Name = "txtSmAddress2"
        Me.txtSmAddress2.Size = New System.Drawing.Size(270, 24)
        Me.txtSmAddress2.TabIndex = 29
        '
        'LabelSm11
        '
        Me.LabelSm11.AutoSize = True
        Me.LabelSm11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSm11.Location = New System.Drawing.Point(18, 35)
        Me.LabelSm11.Name = "LabelSm11"
        Me.LabelSm11.Size = New System.Drawing.Size(88, 18)
        Me.LabelSm11.TabIndex = 28
        Me.LabelSm11.Text = "Address 2:"
        '
        'txtSmAddress1
        '
        Me.txtSmAddress1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSmAddress1.Location = New System.Drawing.Point(121, 9)
        Me.txtSmAddress1.MaxLength = 35
        Me.txtSmAddress1.Name = "txtSmAddress1"
        Me.txtSmAddress1.Size = New System.Drawing.Size(270, 24)
        Me.txtSmAddress1.TabIndex = 27
        '
        'LabelSm10
        '
        Me.LabelSm10.AutoSize = True
        Me.LabelSm10.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSm10.Location = New System.Drawing.Point(18, 9)
        Me.LabelSm10.Name = "LabelSm10"
        Me.LabelSm10.Size = New System.Drawing.Size(88, 18)
        Me.LabelSm10.TabIndex = 26
        Me.LabelSm10.Text = "Address 1:"
        '
        'txtSmTableHost
        '
        Me.txtSmTableHost.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSmTableHost.Location = New System.Drawing.Point(118, 114)
        Me.txtSmTableHost.MaxLength = 50
        Me.txtSmTableHost.Name = "txtSmTableHost"
        Me.txtSmTableHost.Size = New System.Drawing.Size(185, 24)
        Me.txtSmTableHost.TabIndex = 13
        Me.txtSmTableHost.Visible = False
        '
        'LabelSm9
        '
        Me.LabelSm9.AutoSize = True
        Me.LabelSm9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSm9.Location = New System.Drawing.Point(6, 117)
        Me.LabelSm9.Name = "LabelSm9"
        Me.LabelSm9.Size = New System.Drawing.Size(95, 18)
        Me.LabelSm9.TabIndex = 12
        Me.LabelSm9.Text = "Table Host:"
        Me.LabelSm9.Visible = False
        '
        'txtSmEmail
        '
        Me.txtSmEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSmEmail.Location = New System.Drawing.Point(118, 88)
        Me.txtSmEmail.MaxLength = 35
        Me.txtSmEmail.Name = "txtSmEmail"
        Me.txtSmEmail.Size = New System.Drawing.Size(185, 24)
        Me.txtSmEmail.TabIndex = 11
        '
        'LabelSm8
        '
        Me.LabelSm8.AutoSize = True
        Me.LabelSm8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSm8.Location = New System.Drawing.Point(6, 91)
        Me.LabelSm8.Name = "LabelSm8"
        Me.LabelSm8.Size = New System.Drawing.Size(61, 18)
        Me.LabelSm8.TabIndex = 10
        Me.LabelSm8.Text = "E-Mail:"
        '
        'LabelSm7
        '
        Me.LabelSm7.AutoSize = True
        Me.LabelSm7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSm7.Location = New System.Drawing.Point(6, 65)
        Me.LabelSm7.Name = "LabelSm7"
        Me.LabelSm7.Size = New System.Drawing.Size(75, 18)
        Me.LabelSm7.TabIndex = 8
        Me.LabelSm7.Text = "Phone #:"
        '
        'txtSmLastName
        '
        Me.txtSmLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSmLastName.Location = New System.Drawing.Point(118, 36)
        Me.txtSmLastName.MaxLength = 35
        Me.txtSmLastName.Name = "txtSmLastName"
        Me.txtSmLastName.Size = New System.Drawing.Size(185, 24)
        Me.txtSmLastName.TabIndex = 7
        '
        'LabelSm6
        '
        Me.LabelSm6.AutoSize = True
        Me.LabelSm6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSm6.Location = New System.Drawing.Point(6, 39)
        Me.LabelSm6.Name = "LabelSm6"
        Me.LabelSm6.Size = New System.Drawing.Size(113, 18)
        Me.LabelSm6.TabIndex = 6
        Me.LabelSm6.Text = "Last Name: **"
        '
        'txtSmFirstName
        '
        Me.txtSmFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSmFirstName.Location = New System.Drawing.Point(118, 10)
        Me.txtSmFirstName.MaxLength = 35
        Me.txtSmFirstName.Name = "txtSmFirstName"
        Me.txtSmFirstName.Size = New System.Drawing.Size(185, 24)
        Me.txtSmFirstName.TabIndex = 5
        '
        'lblFirstNameTop
        '
        Me.lblFirstNameTop.AutoSize = True
        Me.lblFirstNameTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirstNameTop.Location = New System.Drawing.Point(6, 13)
        Me.lblFirstNameTop.Name = "lblFirstNameTop"
        Me.lblFirstNameTop.Size = New System.Drawing.Size(101, 18)
        Me.lblFirstNameTop.TabIndex = 2
        Me.lblFirstNameTop.Text = "First Name: "
        '
        'pnlSmqCheckHeader
        '
        Me.pnlSmqCheckHeader.Controls.Add(Me.txtmainNextBidder)
        Me.pnlSmqCheckHeader.Controls.Add(Me.lblMainNextBidder)
        Me.pnlSmqCheckHeader.Controls.Add(Me.lblNewBidder)
        Me.pnlSmqCheckHeader.Controls.Add(Me.txtSmSearchLastName)
        Me.pnlSmqCheckHeader.Controls.Add(Me.Label1)
        Me.pnlSmqCheckHeader.Controls.Add(Me.lblSmOrSearchByLastName)
        Me.pnlSmqCheckHeader.Controls.Add(Me.txtSmBidNo)
        Me.pnlSmqCheckHeader.Controls.Add(Me.btnSmUseCardName)
        Me.pnlSmqCheckHeader.Controls.Add(Me.btnSmStartOver)
        Me.pnlSmqCheckHeader.Controls.Add(Me.LabelSm2)
        Me.pnlSmqCheckHeader.Controls.Add(Me.btnSmEnterBid)
        Me.pnlSmqCheckHeader.Controls.Add(Me.txtSmOrderNumber)
        Me.pnlSmqCheckHeader.Controls.Add(Me.LabelSm4)
        Me.pnlSmqCheckHeader.Controls.Add(Me.LabelSm3)
        Me.pnlSmqCheckHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSmqCheckHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlSmqCheckHeader.Name = "pnlSmqCheckHeader"
        Me.pnlSmqCheckHeader.Size = New System.Drawing.Size(729, 100)
        Me.pnlSmqCheckHeader.TabIndex = 0
        '
        'txtmainNextBidder
        '
        Me.txtmainNextBidder.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtmainNextBidder.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmainNextBidder.Location = New System.Drawing.Point(630, 0)
        Me.txtmainNextBidder.Name = "txtmainNextBidder"
        Me.txtmainNextBidder.ReadOnly = True
        Me.txtmainNextBidder.Size = New System.Drawing.Size(65, 24)
        Me.txtmainNextBidder.TabIndex = 15
        Me.txtmainNextBidder.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtmainNextBidder.Visible = False
        '
        'lblMainNextBidder
        '
        Me.lblMainNextBidder.AutoSize = True
        Me.lblMainNextBidder.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMainNextBidder.Location = New System.Drawing.Point(465, 0)
        Me.lblMainNextBidder.Name = "lblMainNextBidder"
        Me.lblMainNextBidder.Size = New System.Drawing.Size(164, 18)
        Me.lblMainNextBidder.TabIndex = 14
        Me.lblMainNextBidder.Text = "Next Bidder Number:"
        Me.lblMainNextBidder.Visible = False
        '
        'lblNewBidder
        '
        Me.lblNewBidder.AutoSize = True
        Me.lblNewBidder.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewBidder.ForeColor = System.Drawing.Color.Red
        Me.lblNewBidder.Location = New System.Drawing.Point(258, 51)
        Me.lblNewBidder.Name = "lblNewBidder"
        Me.lblNewBidder.Size = New System.Drawing.Size(192, 17)
        Me.lblNewBidder.TabIndex = 13
        Me.lblNewBidder.Text = "This is a new Bid Number"
        Me.lblNewBidder.Visible = False
        '
        'txtSmSearchLastName
        '
        Me.txtSmSearchLastName.BackColor = System.Drawing.SystemColors.Window
        Me.txtSmSearchLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSmSearchLastName.Location = New System.Drawing.Point(106, 72)
        Me.txtSmSearchLastName.MaxLength = 35
        Me.txtSmSearchLastName.Name = "txtSmSearchLastName"
        Me.txtSmSearchLastName.Size = New System.Drawing.Size(231, 24)
        Me.txtSmSearchLastName.TabIndex = 12
        Me.txtSmSearchLastName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 18)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Last Name:"
        '
        'lblSmOrSearchByLastName
        '
        Me.lblSmOrSearchByLastName.AutoSize = True
        Me.lblSmOrSearchByLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSmOrSearchByLastName.ForeColor = System.Drawing.Color.Blue
        Me.lblSmOrSearchByLastName.Location = New System.Drawing.Point(47, 51)
        Me.lblSmOrSearchByLastName.Name = "lblSmOrSearchByLastName"
        Me.lblSmOrSearchByLastName.Size = New System.Drawing.Size(197, 17)
        Me.lblSmOrSearchByLastName.TabIndex = 10
        Me.lblSmOrSearchByLastName.Text = "Or, Search By Last Name:"
        '
        'txtSmBidNo
        '
        Me.txtSmBidNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtSmBidNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSmBidNo.Location = New System.Drawing.Point(106, 27)
        Me.txtSmBidNo.MaxLength = 10
        Me.txtSmBidNo.Name = "txtSmBidNo"
        Me.txtSmBidNo.Size = New System.Drawing.Size(76, 24)
        Me.txtSmBidNo.TabIndex = 8
        Me.txtSmBidNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnSmUseCardName
        '
        Me.btnSmUseCardName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSmUseCardName.Location = New System.Drawing.Point(542, 56)
        Me.btnSmUseCardName.Name = "btnSmUseCardName"
        Me.btnSmUseCardName.Size = New System.Drawing.Size(153, 25)
        Me.btnSmUseCardName.TabIndex = 7
        Me.btnSmUseCardName.TabStop = False
        Me.btnSmUseCardName.Text = "Use Card Name"
        Me.btnSmUseCardName.UseVisualStyleBackColor = True
        '
        'btnSmStartOver
        '
        Me.btnSmStartOver.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSmStartOver.Location = New System.Drawing.Point(542, 25)
        Me.btnSmStartOver.Name = "btnSmStartOver"
        Me.btnSmStartOver.Size = New System.Drawing.Size(153, 25)
        Me.btnSmStartOver.TabIndex = 6
        Me.btnSmStartOver.TabStop = False
        Me.btnSmStartOver.Text = "Start Over"
        Me.btnSmStartOver.UseVisualStyleBackColor = True
        '
        'LabelSm2
        '
        Me.LabelSm2.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelSm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSm2.ForeColor = System.Drawing.Color.Blue
        Me.LabelSm2.Location = New System.Drawing.Point(0, 0)
        Me.LabelSm2.Name = "LabelSm2"
        Me.LabelSm2.Size = New System.Drawing.Size(729, 22)
        Me.LabelSm2.TabIndex = 7
        Me.LabelSm2.Text = "Step 1: Enter The Attendee's Bid Number, then press Enter *"
        '
        'txtSmOrderNumber
        '
        Me.txtSmOrderNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSmOrderNumber.Location = New System.Drawing.Point(261, 27)
        Me.txtSmOrderNumber.MaxLength = 10
        Me.txtSmOrderNumber.Name = "txtSmOrderNumber"
        Me.txtSmOrderNumber.Size = New System.Drawing.Size(76, 24)
        Me.txtSmOrderNumber.TabIndex = 4
        Me.txtSmOrderNumber.Visible = False
        '
        'LabelSm4
        '
        Me.LabelSm4.AutoSize = True
        Me.LabelSm4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSm4.Location = New System.Drawing.Point(187, 30)
        Me.LabelSm4.Name = "LabelSm4"
        Me.LabelSm4.Size = New System.Drawing.Size(65, 18)
        Me.LabelSm4.TabIndex = 3
        Me.LabelSm4.Text = "Order #"
        Me.LabelSm4.Visible = False
        '
        'LabelSm3
        '
        Me.LabelSm3.AutoSize = True
        Me.LabelSm3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSm3.Location = New System.Drawing.Point(5, 30)
        Me.LabelSm3.Name = "LabelSm3"
        Me.LabelSm3.Size = New System.Drawing.Size(101, 18)
        Me.LabelSm3.TabIndex = 1
        Me.LabelSm3.Text = "Bid Number:"
        '
        'pnlNavLeft
        '
        Me.pnlNavLeft.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlNavLeft.BackColor = System.Drawing.Color.DodgerBlue
        Me.pnlNavLeft.Controls.Add(Me.btnViewReports)
        Me.pnlNavLeft.Controls.Add(Me.btnOpenBatchScreen)
        Me.pnlNavLeft.Controls.Add(Me.btnModifyBidders)
        Me.pnlNavLeft.Controls.Add(Me.btnSetup)
        Me.pnlNavLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlNavLeft.Location = New System.Drawing.Point(0, 102)
        Me.pnlNavLeft.Name = "pnlNavLeft"
        Me.pnlNavLeft.Size = New System.Drawing.Size(201, 587)
        Me.pnlNavLeft.TabIndex = 4
        '
        'btnViewReports
        '
        Me.btnViewReports.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnViewReports.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewReports.Location = New System.Drawing.Point(6, 256)
        Me.btnViewReports.Name = "btnViewReports"
        Me.btnViewReports.Size = New System.Drawing.Size(185, 35)
        Me.btnViewReports.TabIndex = 3
        Me.btnViewReports.TabStop = False
        Me.btnViewReports.Text = "&View Reports"
        Me.btnViewReports.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnViewReports.UseVisualStyleBackColor = False
        '
        'btnOpenBatchScreen
        '
        Me.btnOpenBatchScreen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnOpenBatchScreen.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenBatchScreen.Location = New System.Drawing.Point(6, 168)
        Me.btnOpenBatchScreen.Name = "btnOpenBatchScreen"
        Me.btnOpenBatchScreen.Size = New System.Drawing.Size(185, 35)
        Me.btnOpenBatchScreen.TabIndex = 2
        Me.btnOpenBatchScreen.TabStop = False
        Me.btnOpenBatchScreen.Text = "&Open Batch Screen"
        Me.btnOpenBatchScreen.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnOpenBatchScreen.UseVisualStyleBackColor = False
        '
        'btnModifyBidders
        '
        Me.btnModifyBidders.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnModifyBidders.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnModifyBidders.Location = New System.Drawing.Point(6, 57)
        Me.btnModifyBidders.Name = "btnModifyBidders"
        Me.btnModifyBidders.Size = New System.Drawing.Size(185, 35)
        Me.btnModifyBidders.TabIndex = 1
        Me.btnModifyBidders.TabStop = False
        Me.btnModifyBidders.Text = "&Modify Bidders"
        Me.btnModifyBidders.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnModifyBidders.UseVisualStyleBackColor = False
        '
        'btnSetup
        '
        Me.btnSetup.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetup.Location = New System.Drawing.Point(6, 2)
        Me.btnSetup.Name = "btnSetup"
        Me.btnSetup.Size = New System.Drawing.Size(185, 35)
        Me.btnSetup.TabIndex = 0
        Me.btnSetup.TabStop = False
        Me.btnSetup.Text = "&Setup Utility"
        Me.btnSetup.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnSetup.UseVisualStyleBackColor = False
        '
        'pnlHeader
        '
        Me.pnlHeader.Controls.Add(Me.LabelSm1)
        Me.pnlHeader.Controls.Add(Me.pnlHeaderRight)
        Me.pnlHeader.Controls.Add(Me.pnlHeaderLeft)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(1685, 102)
        Me.pnlHeader.TabIndex = 3
        '
        'LabelSm1
        '
        Me.LabelSm1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelSm1.Font = New System.Drawing.Font("Arial", 26.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSm1.ForeColor = System.Drawing.Color.White
        Me.LabelSm1.Location = New System.Drawing.Point(201, 0)
        Me.LabelSm1.Name = "LabelSm1"
        Me.LabelSm1.Size = New System.Drawing.Size(1283, 102)
        Me.LabelSm1.TabIndex = 2
        Me.LabelSm1.Text = "qCheck Registration Utility"
        Me.LabelSm1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlHeaderRight
        '
        Me.pnlHeaderRight.Controls.Add(Me.pbHeaderRight)
        Me.pnlHeaderRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlHeaderRight.Location = New System.Drawing.Point(1484, 0)
        Me.pnlHeaderRight.Name = "pnlHeaderRight"
        Me.pnlHeaderRight.Size = New System.Drawing.Size(201, 102)
        Me.pnlHeaderRight.TabIndex = 1
        '
        'pbHeaderRight
        '
        Me.pbHeaderRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbHeaderRight.Image = CType(resources.GetObject("pbHeaderRight.Image"), System.Drawing.Image)
        Me.pbHeaderRight.Location = New System.Drawing.Point(0, 0)
        Me.pbHeaderRight.Name = "pbHeaderRight"
        Me.pbHeaderRight.Size = New System.Drawing.Size(201, 102)
        Me.pbHeaderRight.TabIndex = 0
        Me.pbHeaderRight.TabStop = False
        '
        'pnlHeaderLeft
        '
        Me.pnlHeaderLeft.Controls.Add(Me.pbHeaderLeft)
        Me.pnlHeaderLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlHeaderLeft.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeaderLeft.Name = "pnlHeaderLeft"
        Me.pnlHeaderLeft.Size = New System.Drawing.Size(201, 102)
        Me.pnlHeaderLeft.TabIndex = 0
        '
        'pbHeaderLeft
        '
        Me.pbHeaderLeft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbHeaderLeft.Image = CType(resources.GetObject("pbHeaderLeft.Image"), System.Drawing.Image)
        Me.pbHeaderLeft.Location = New System.Drawing.Point(0, 0)
        Me.pbHeaderLeft.Name = "pbHeaderLeft"
        Me.pbHeaderLeft.Size = New System.Drawing.Size(201, 102)
        Me.pbHeaderLeft.TabIndex = 0
        Me.pbHeaderLeft.TabStop = False
        '
        'pnlFooter
        '
        Me.pnlFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFooter.Controls.Add(Me.pnlLeftBottom)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 689)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(1685, 53)
        Me.pnlFooter.TabIndex = 2
        '
        'pnlLeftBottom
        '
        Me.pnlLeftBottom.Controls.Add(Me.btnExit)
        Me.pnlLeftBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlLeftBottom.Location = New System.Drawing.Point(0, 1)
        Me.pnlLeftBottom.Name = "pnlLeftBottom"
        Me.pnlLeftBottom.Size = New System.Drawing.Size(1683, 50)
        Me.pnlLeftBottom.TabIndex = 6
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(5, 4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(185, 35)
        Me.btnExit.TabIndex = 4
        Me.btnExit.TabStop = False
        Me.btnExit.Text = "&Exit  Utility"
        Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'tmrFormattingCCNumber
        '
        Me.tmrFormattingCCNumber.Enabled = True
        Me.tmrFormattingCCNumber.Interval = 1000
        '
        'pnlqCheckAnytime
        '
        Me.pnlqCheckAnytime.AutoScroll = True
        Me.pnlqCheckAnytime.BackColor = System.Drawing.SystemColors.Info
        Me.pnlqCheckAnytime.Controls.Add(Me.btnAmStartOver)
        Me.pnlqCheckAnytime.Controls.Add(Me.pnlAmStep2Header)
        Me.pnlqCheckAnytime.Controls.Add(Me.pnlAmStep4)
        Me.pnlqCheckAnytime.Controls.Add(Me.pnlAmAddressInfo)
        Me.pnlqCheckAnytime.Controls.Add(Me.pnlAmAmountStep2)
        Me.pnlqCheckAnytime.Controls.Add(Me.pnlAmPayInfo)
        Me.pnlqCheckAnytime.Controls.Add(Me.lblAmStep1)
        Me.pnlqCheckAnytime.Location = New System.Drawing.Point(932, 113)
        Me.pnlqCheckAnytime.Name = "pnlqCheckAnytime"
        Me.pnlqCheckAnytime.Size = New System.Drawing.Size(763, 500)
        Me.pnlqCheckAnytime.TabIndex = 49
        Me.pnlqCheckAnytime.Visible = False
        '
        'btnAmStartOver
        '
        Me.btnAmStartOver.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnAmStartOver.Location = New System.Drawing.Point(589, 35)
        Me.btnAmStartOver.Name = "btnAmStartOver"
        Me.btnAmStartOver.Size = New System.Drawing.Size(125, 30)
        Me.btnAmStartOver.TabIndex = 36
        Me.btnAmStartOver.TabStop = False
        Me.btnAmStartOver.Text = "Start Over"
        Me.btnAmStartOver.UseVisualStyleBackColor = True
        '
        'pnlAmStep2Header
        '
        Me.pnlAmStep2Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlAmStep2Header.Location = New System.Drawing.Point(0, 0)
        Me.pnlAmStep2Header.Name = "pnlAmStep2Header"
        Me.pnlAmStep2Header.Size = New System.Drawing.Size(767, 28)
        Me.pnlAmStep2Header.TabIndex = 33
        '
        'pnlAmStep4
        '
        Me.pnlAmStep4.Controls.Add(Me.lblAmButtonText)
        Me.pnlAmStep4.Controls.Add(Me.LabelAm24)
        Me.pnlAmStep4.Controls.Add(Me.btnAmStorePaymentInfo)
        Me.pnlAmStep4.Controls.Add(Me.lblAmStep4)
        Me.pnlAmStep4.Location = New System.Drawing.Point(0, 387)
        Me.pnlAmStep4.Name = "pnlAmStep4"
        Me.pnlAmStep4.Size = New System.Drawing.Size(767, 53)
        Me.pnlAmStep4.TabIndex = 40
        '
        'lblAmButtonText
        '
        Me.lblAmButtonText.AutoSize = True
        Me.lblAmButtonText.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmButtonText.ForeColor = System.Drawing.Color.Blue
        Me.lblAmButtonText.Location = New System.Drawing.Point(362, 3)
        Me.lblAmButtonText.Name = "lblAmButtonText"
        Me.lblAmButtonText.Size = New System.Drawing.Size(0, 18)
        Me.lblAmButtonText.TabIndex = 43
        '
        'LabelAm24
        '
        Me.LabelAm24.AutoSize = True
        Me.LabelAm24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelAm24.Location = New System.Drawing.Point(12, 20)
        Me.LabelAm24.Name = "LabelAm24"
        Me.LabelAm24.Size = New System.Drawing.Size(246, 15)
        Me.LabelAm24.TabIndex = 42
        Me.LabelAm24.Text = "* Required Field to Register Attendee"
        '
        'btnAmStorePaymentInfo
        '
        Me.btnAmStorePaymentInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnAmStorePaymentInfo.Location = New System.Drawing.Point(547, 22)
        Me.btnAmStorePaymentInfo.Name = "btnAmStorePaymentInfo"
        Me.btnAmStorePaymentInfo.Size = New System.Drawing.Size(191, 32)
        Me.btnAmStorePaymentInfo.TabIndex = 42
        Me.btnAmStorePaymentInfo.Text = "Store Payment Info"
        Me.btnAmStorePaymentInfo.UseVisualStyleBackColor = True
        '
        'lblAmStep4
        '
        Me.lblAmStep4.AutoSize = True
        Me.lblAmStep4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblAmStep4.ForeColor = System.Drawing.Color.Blue
        Me.lblAmStep4.Location = New System.Drawing.Point(5, 3)
        Me.lblAmStep4.Name = "lblAmStep4"
        Me.lblAmStep4.Size = New System.Drawing.Size(354, 18)
        Me.lblAmStep4.TabIndex = 41
        Me.lblAmStep4.Text = "Step 4: To Register Attendee's Card Info Click"
        '
        'pnlAmAddressInfo
        '
        Me.pnlAmAddressInfo.Controls.Add(Me.txtAmPhone)
        Me.pnlAmAddressInfo.Controls.Add(Me.cboAmCountry)
        Me.pnlAmAddressInfo.Controls.Add(Me.LabelAm15)
        Me.pnlAmAddressInfo.Controls.Add(Me.txtAmZip)
        Me.pnlAmAddressInfo.Controls.Add(Me.LabelAm14)
        Me.pnlAmAddressInfo.Controls.Add(Me.txtAmEmail)
        Me.pnlAmAddressInfo.Controls.Add(Me.cboAmStates)
        Me.pnlAmAddressInfo.Controls.Add(Me.LabelAm8)
        Me.pnlAmAddressInfo.Controls.Add(Me.LabelAm13)
        Me.pnlAmAddressInfo.Controls.Add(Me.txtAmCity)
        Me.pnlAmAddressInfo.Controls.Add(Me.LabelAm7)
        Me.pnlAmAddressInfo.Controls.Add(Me.LabelAm12)
        Me.pnlAmAddressInfo.Controls.Add(Me.txtAmAddress2)
        Me.pnlAmAddressInfo.Controls.Add(Me.LabelAm11)
        Me.pnlAmAddressInfo.Controls.Add(Me.txtAmAddress1)
        Me.pnlAmAddressInfo.Controls.Add(Me.LabelAm10)
        Me.pnlAmAddressInfo.Controls.Add(Me.lblAmStep3)
        Me.pnlAmAddressInfo.Location = New System.Drawing.Point(0, 240)
        Me.pnlAmAddressInfo.Name = "pnlAmAddressInfo"
        Me.pnlAmAddressInfo.Size = New System.Drawing.Size(767, 147)
        Me.pnlAmAddressInfo.TabIndex = 39
        '
        'txtAmPhone
        '
        Me.txtAmPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmPhone.Location = New System.Drawing.Point(91, 27)
        Me.txtAmPhone.Mask = "(999) 000-0000"
        Me.txtAmPhone.Name = "txtAmPhone"
        Me.txtAmPhone.Size = New System.Drawing.Size(270, 24)
        Me.txtAmPhone.TabIndex = 41
        Me.txtAmPhone.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'cboAmCountry
        '
        Me.cboAmCountry.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboAmCountry.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboAmCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAmCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.cboAmCountry.FormattingEnabled = True
        Me.cboAmCountry.Location = New System.Drawing.Point(670, 117)
        Me.cboAmCountry.Name = "cboAmCountry"
        Me.cboAmCountry.Size = New System.Drawing.Size(69, 26)
        Me.cboAmCountry.TabIndex = 52
        '
        'LabelAm15
        '
        Me.LabelAm15.AutoSize = True
        Me.LabelAm15.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LabelAm15.Location = New System.Drawing.Point(599, 120)
        Me.LabelAm15.Name = "LabelAm15"
        Me.LabelAm15.Size = New System.Drawing.Size(72, 18)
        Me.LabelAm15.TabIndex = 51
        Me.LabelAm15.Text = "Country:"
        '
        'txtAmZip
        '
        Me.txtAmZip.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.txtAmZip.Location = New System.Drawing.Point(519, 117)
        Me.txtAmZip.MaxLength = 10
        Me.txtAmZip.Name = "txtAmZip"
        Me.txtAmZip.Size = New System.Drawing.Size(74, 24)
        Me.txtAmZip.TabIndex = 50
        '
        'LabelAm14
        '
        Me.LabelAm14.AutoSize = True
        Me.LabelAm14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LabelAm14.Location = New System.Drawing.Point(484, 120)
        Me.LabelAm14.Name = "LabelAm14"
        Me.LabelAm14.Size = New System.Drawing.Size(36, 18)
        Me.LabelAm14.TabIndex = 49
        Me.LabelAm14.Text = "Zip:"
        '
        'txtAmEmail
        '
        Me.txtAmEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.txtAmEmail.Location = New System.Drawing.Point(91, 55)
        Me.txtAmEmail.MaxLength = 35
        Me.txtAmEmail.Name = "txtAmEmail"
        Me.txtAmEmail.Size = New System.Drawing.Size(648, 24)
        Me.txtAmEmail.TabIndex = 42
        '
        'cboAmStates
        '
        Me.cboAmStates.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboAmStates.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboAmStates.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.cboAmStates.FormattingEnabled = True
        Me.cboAmStates.Location = New System.Drawing.Point(417, 117)
        Me.cboAmStates.MaxLength = 2
        Me.cboAmStates.Name = "cboAmStates"
        Me.cboAmStates.Size = New System.Drawing.Size(61, 26)
        Me.cboAmStates.TabIndex = 48
        '
        'LabelAm8
        '
        Me.LabelAm8.AutoSize = True
        Me.LabelAm8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LabelAm8.Location = New System.Drawing.Point(30, 58)
        Me.LabelAm8.Name = "LabelAm8"
        Me.LabelAm8.Size = New System.Drawing.Size(61, 18)
        Me.LabelAm8.TabIndex = 43
        Me.LabelAm8.Text = "E-Mail:"
        '
        'LabelAm13
        '
        Me.LabelAm13.AutoSize = True
        Me.LabelAm13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LabelAm13.Location = New System.Drawing.Point(367, 120)
        Me.LabelAm13.Name = "LabelAm13"
        Me.LabelAm13.Size = New System.Drawing.Size(52, 18)
        Me.LabelAm13.TabIndex = 47
        Me.LabelAm13.Text = "State:"
        '
        'txtAmCity
        '
        Me.txtAmCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.txtAmCity.Location = New System.Drawing.Point(417, 84)
        Me.txtAmCity.MaxLength = 35
        Me.txtAmCity.Name = "txtAmCity"
        Me.txtAmCity.Size = New System.Drawing.Size(322, 24)
        Me.txtAmCity.TabIndex = 46
        '
        'LabelAm7
        '
        Me.LabelAm7.AutoSize = True
        Me.LabelAm7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LabelAm7.Location = New System.Drawing.Point(16, 28)
        Me.LabelAm7.Name = "LabelAm7"
        Me.LabelAm7.Size = New System.Drawing.Size(75, 18)
        Me.LabelAm7.TabIndex = 41
        Me.LabelAm7.Text = "Phone #:"
        '
        'LabelAm12
        '
        Me.LabelAm12.AutoSize = True
        Me.LabelAm12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LabelAm12.Location = New System.Drawing.Point(376, 89)
        Me.LabelAm12.Name = "LabelAm12"
        Me.LabelAm12.Size = New System.Drawing.Size(42, 18)
        Me.LabelAm12.TabIndex = 45
        Me.LabelAm12.Text = "City:"
        '
        'txtAmAddress2
        '
        Me.txtAmAddress2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.txtAmAddress2.Location = New System.Drawing.Point(91, 117)
        Me.txtAmAddress2.MaxLength = 35
        Me.txtAmAddress2.Name = "txtAmAddress2"
        Me.txtAmAddress2.Size = New System.Drawing.Size(270, 24)
        Me.txtAmAddress2.TabIndex = 44
        '
        'LabelAm11
        '
        Me.LabelAm11.AutoSize = True
        Me.LabelAm11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LabelAm11.Location = New System.Drawing.Point(3, 119)
        Me.LabelAm11.Name = "LabelAm11"
        Me.LabelAm11.Size = New System.Drawing.Size(88, 18)
        Me.LabelAm11.TabIndex = 43
        Me.LabelAm11.Text = "Address 2:"
        '
        'txtAmAddress1
        '
        Me.txtAmAddress1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.txtAmAddress1.Location = New System.Drawing.Point(91, 86)
        Me.txtAmAddress1.MaxLength = 35
        Me.txtAmAddress1.Name = "txtAmAddress1"
        Me.txtAmAddress1.Size = New System.Drawing.Size(270, 24)
        Me.txtAmAddress1.TabIndex = 43
        '
        'LabelAm10
        '
        Me.LabelAm10.AutoSize = True
        Me.LabelAm10.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LabelAm10.Location = New System.Drawing.Point(3, 89)
        Me.LabelAm10.Name = "LabelAm10"
        Me.LabelAm10.Size = New System.Drawing.Size(88, 18)
        Me.LabelAm10.TabIndex = 41
        Me.LabelAm10.Text = "Address 1:"
        '
        'lblAmStep3
        '
        Me.lblAmStep3.AutoSize = True
        Me.lblAmStep3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblAmStep3.ForeColor = System.Drawing.Color.Blue
        Me.lblAmStep3.Location = New System.Drawing.Point(3, 3)
        Me.lblAmStep3.Name = "lblAmStep3"
        Me.lblAmStep3.Size = New System.Drawing.Size(267, 18)
        Me.lblAmStep3.TabIndex = 40
        Me.lblAmStep3.Text = "Step 3: Enter Address Information "
        '
        'pnlAmAmountStep2
        '
        Me.pnlAmAmountStep2.Controls.Add(Me.numAmAmount)
        Me.pnlAmAmountStep2.Controls.Add(Me.lblAmStep2)
        Me.pnlAmAmountStep2.Location = New System.Drawing.Point(0, 209)
        Me.pnlAmAmountStep2.Name = "pnlAmAmountStep2"
        Me.pnlAmAmountStep2.Size = New System.Drawing.Size(767, 31)
        Me.pnlAmAmountStep2.TabIndex = 38
        '
        'numAmAmount
        '
        Me.numAmAmount.DecimalPlaces = 2
        Me.numAmAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.numAmAmount.Location = New System.Drawing.Point(276, 3)
        Me.numAmAmount.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.numAmAmount.Name = "numAmAmount"
        Me.numAmAmount.Size = New System.Drawing.Size(95, 24)
        Me.numAmAmount.TabIndex = 40
        Me.numAmAmount.ThousandsSeparator = True
        '
        'lblAmStep2
        '
        Me.lblAmStep2.AutoSize = True
        Me.lblAmStep2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblAmStep2.ForeColor = System.Drawing.Color.Blue
        Me.lblAmStep2.Location = New System.Drawing.Point(5, 3)
        Me.lblAmStep2.Name = "lblAmStep2"
        Me.lblAmStep2.Size = New System.Drawing.Size(269, 18)
        Me.lblAmStep2.TabIndex = 39
        Me.lblAmStep2.Text = "Step 2: Enter Amount To Charge: *"
        '
        'pnlAmPayInfo
        '
        Me.pnlAmPayInfo.Controls.Add(Me.pnlAmCardInfo)
        Me.pnlAmPayInfo.Location = New System.Drawing.Point(0, 71)
        Me.pnlAmPayInfo.Name = "pnlAmPayInfo"
        Me.pnlAmPayInfo.Size = New System.Drawing.Size(767, 138)
        Me.pnlAmPayInfo.TabIndex = 37
        '
        'pnlAmCardInfo
        '
        Me.pnlAmCardInfo.Controls.Add(Me.lblAmError)
        Me.pnlAmCardInfo.Controls.Add(Me.cboAmCcnExpYear)
        Me.pnlAmCardInfo.Controls.Add(Me.cboAmCcnExpMonth)
        Me.pnlAmCardInfo.Controls.Add(Me.picCashRegisterCCType)
        Me.pnlAmCardInfo.Controls.Add(Me.lblAmCcnType)
        Me.pnlAmCardInfo.Controls.Add(Me.txtAmCardLastName)
        Me.pnlAmCardInfo.Controls.Add(Me.LabelAm22)
        Me.pnlAmCardInfo.Controls.Add(Me.txtAmCardFirstName)
        Me.pnlAmCardInfo.Controls.Add(Me.LabelAm23)
        Me.pnlAmCardInfo.Controls.Add(Me.LabelAm21)
        Me.pnlAmCardInfo.Controls.Add(Me.LabelAm20)
        Me.pnlAmCardInfo.Controls.Add(Me.LabelAm19)
        Me.pnlAmCardInfo.Controls.Add(Me.txtAmCCN)
        Me.pnlAmCardInfo.Controls.Add(Me.lblAmCCN)
        Me.pnlAmCardInfo.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlAmCardInfo.Location = New System.Drawing.Point(0, 0)
        Me.pnlAmCardInfo.Name = "pnlAmCardInfo"
        Me.pnlAmCardInfo.Size = New System.Drawing.Size(500, 138)
        Me.pnlAmCardInfo.TabIndex = 35
        '
        'lblAmError
        '
        Me.lblAmError.AutoSize = True
        Me.lblAmError.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmError.ForeColor = System.Drawing.Color.Red
        Me.lblAmError.Location = New System.Drawing.Point(358, 38)
        Me.lblAmError.Name = "lblAmError"
        Me.lblAmError.Size = New System.Drawing.Size(45, 17)
        Me.lblAmError.TabIndex = 50
        Me.lblAmError.Text = "Error"
        Me.lblAmError.Visible = False
        '
        'cboAmCcnExpYear
        '
        Me.cboAmCcnExpYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAmCcnExpYear.Location = New System.Drawing.Point(238, 36)
        Me.cboAmCcnExpYear.MaxLength = 2
        Me.cboAmCcnExpYear.Name = "cboAmCcnExpYear"
        Me.cboAmCcnExpYear.Size = New System.Drawing.Size(58, 24)
        Me.cboAmCcnExpYear.TabIndex = 37
        '
        'cboAmCcnExpMonth
        '
        Me.cboAmCcnExpMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAmCcnExpMonth.Location = New System.Drawing.Point(170, 36)
        Me.cboAmCcnExpMonth.MaxLength = 2
        Me.cboAmCcnExpMonth.Name = "cboAmCcnExpMonth"
        Me.cboAmCcnExpMonth.Size = New System.Drawing.Size(50, 24)
        Me.cboAmCcnExpMonth.TabIndex = 36
        '
        'picCashRegisterCCType
        '
        Me.picCashRegisterCCType.Location = New System.Drawing.Point(450, 10)
        Me.picCashRegisterCCType.Name = "picCashRegisterCCType"
        Me.picCashRegisterCCType.Size = New System.Drawing.Size(52, 28)
        Me.picCashRegisterCCType.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCashRegisterCCType.TabIndex = 43
        Me.picCashRegisterCCType.TabStop = False
        '
        'lblAmCcnType
        '
        Me.lblAmCcnType.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblAmCcnType.Location = New System.Drawing.Point(316, 10)
        Me.lblAmCcnType.Name = "lblAmCcnType"
        Me.lblAmCcnType.Size = New System.Drawing.Size(124, 23)
        Me.lblAmCcnType.TabIndex = 45
        Me.lblAmCcnType.Text = "Credit Card"
        Me.lblAmCcnType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAmCardLastName
        '
        Me.txtAmCardLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.txtAmCardLastName.Location = New System.Drawing.Point(125, 88)
        Me.txtAmCardLastName.MaxLength = 35
        Me.txtAmCardLastName.Name = "txtAmCardLastName"
        Me.txtAmCardLastName.Size = New System.Drawing.Size(185, 24)
        Me.txtAmCardLastName.TabIndex = 40
        '
        'LabelAm22
        '
        Me.LabelAm22.AutoSize = True
        Me.LabelAm22.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LabelAm22.Location = New System.Drawing.Point(12, 91)
        Me.LabelAm22.Name = "LabelAm22"
        Me.LabelAm22.Size = New System.Drawing.Size(106, 18)
        Me.LabelAm22.TabIndex = 39
        Me.LabelAm22.Text = "Last Name: *"
        '
        'txtAmCardFirstName
        '
        Me.txtAmCardFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.txtAmCardFirstName.Location = New System.Drawing.Point(125, 62)
        Me.txtAmCardFirstName.MaxLength = 35
        Me.txtAmCardFirstName.Name = "txtAmCardFirstName"
        Me.txtAmCardFirstName.Size = New System.Drawing.Size(185, 24)
        Me.txtAmCardFirstName.TabIndex = 38
        '
        'LabelAm23
        '
        Me.LabelAm23.AutoSize = True
        Me.LabelAm23.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LabelAm23.Location = New System.Drawing.Point(12, 65)
        Me.LabelAm23.Name = "LabelAm23"
        Me.LabelAm23.Size = New System.Drawing.Size(101, 18)
        Me.LabelAm23.TabIndex = 37
        Me.LabelAm23.Text = "First Name: "
        '
        'LabelAm21
        '
        Me.LabelAm21.AutoSize = True
        Me.LabelAm21.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LabelAm21.Location = New System.Drawing.Point(300, 38)
        Me.LabelAm21.Name = "LabelAm21"
        Me.LabelAm21.Size = New System.Drawing.Size(52, 18)
        Me.LabelAm21.TabIndex = 36
        Me.LabelAm21.Text = "(year)"
        '
        'LabelAm20
        '
        Me.LabelAm20.AutoSize = True
        Me.LabelAm20.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LabelAm20.Location = New System.Drawing.Point(106, 38)
        Me.LabelAm20.Name = "LabelAm20"
        Me.LabelAm20.Size = New System.Drawing.Size(67, 18)
        Me.LabelAm20.TabIndex = 35
        Me.LabelAm20.Text = "(month)"
        '
        'LabelAm19
        '
        Me.LabelAm19.AutoSize = True
        Me.LabelAm19.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LabelAm19.Location = New System.Drawing.Point(5, 38)
        Me.LabelAm19.Name = "LabelAm19"
        Me.LabelAm19.Size = New System.Drawing.Size(100, 18)
        Me.LabelAm19.TabIndex = 32
        Me.LabelAm19.Text = "Expiration: *"
        '
        'txtAmCCN
        '
        Me.txtAmCCN.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.txtAmCCN.Location = New System.Drawing.Point(125, 10)
        Me.txtAmCCN.MaxLength = 110
        Me.txtAmCCN.Name = "txtAmCCN"
        Me.txtAmCCN.Size = New System.Drawing.Size(185, 24)
        Me.txtAmCCN.TabIndex = 0
        '
        'lblAmCCN
        '
        Me.lblAmCCN.AutoSize = True
        Me.lblAmCCN.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblAmCCN.Location = New System.Drawing.Point(5, 12)
        Me.lblAmCCN.Name = "lblAmCCN"
        Me.lblAmCCN.Size = New System.Drawing.Size(125, 18)
        Me.lblAmCCN.TabIndex = 30
        Me.lblAmCCN.Text = "Card Number: *"
        '
        'lblAmStep1
        '
        Me.lblAmStep1.AutoSize = True
        Me.lblAmStep1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblAmStep1.ForeColor = System.Drawing.Color.Blue
        Me.lblAmStep1.Location = New System.Drawing.Point(0, 37)
        Me.lblAmStep1.Name = "lblAmStep1"
        Me.lblAmStep1.Size = New System.Drawing.Size(366, 18)
        Me.lblAmStep1.TabIndex = 34
        Me.lblAmStep1.Text = "Step 1: Collect the Purchaser's Credit Card Info"
        '
        'tmrTurnOffScanning
        '
        Me.tmrTurnOffScanning.Interval = 1000
        '
        'frmMain
        '
        Me.AcceptButton = Me.btnSmEnterBid
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.DodgerBlue
        Me.ClientSize = New System.Drawing.Size(1685, 742)
        Me.Controls.Add(Me.pnlqCheckIdMode)
        Me.Controls.Add(Me.pnlQcheckStandard)
        Me.Controls.Add(Me.pnlqCheckAnytime)
        Me.Controls.Add(Me.pnlNavLeft)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.pnlFooter)
        Me.KeyPreview = True
        Me.Name = "frmMain"
        Me.Text = "qCheck 2011"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlqCheckIdMode.ResumeLayout(False)
        Me.pnlIdAddressInfo.ResumeLayout(False)
        Me.pnlIdAddressInfo.PerformLayout()
        Me.pnlIdPayInfo.ResumeLayout(False)
        Me.pnlIdPayInfo.PerformLayout()
        Me.pnlIdCardInfo.ResumeLayout(False)
        Me.pnlIdCardInfo.PerformLayout()
        CType(Me.picCashRegLiveCCType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlIdStep2Header.ResumeLayout(False)
        Me.pnlIdStep2Header.PerformLayout()
        Me.pnlQcheckStandard.ResumeLayout(False)
        Me.pnlSmFooter.ResumeLayout(False)
        Me.pnlSmFooter.PerformLayout()
        Me.pnlSmStep2.ResumeLayout(False)
        Me.pnlSmCardInfo.ResumeLayout(False)
        Me.pnlSmCardInfo.PerformLayout()
        CType(Me.picAuctionCCType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSmStep2Header.ResumeLayout(False)
        Me.pnlSmStep2Header.PerformLayout()
        Me.pnlSmqCheckBidderInfo.ResumeLayout(False)
        Me.pnlSmqCheckBidderInfo.PerformLayout()
        Me.pnlSmAddressData.ResumeLayout(False)
        Me.pnlSmAddressData.PerformLayout()
        Me.pnlSmqCheckHeader.ResumeLayout(False)
        Me.pnlSmqCheckHeader.PerformLayout()
        Me.pnlNavLeft.ResumeLayout(False)
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlHeaderRight.ResumeLayout(False)
        CType(Me.pbHeaderRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeaderLeft.ResumeLayout(False)
        CType(Me.pbHeaderLeft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlLeftBottom.ResumeLayout(False)
        Me.pnlqCheckAnytime.ResumeLayout(False)
        Me.pnlqCheckAnytime.PerformLayout()
        Me.pnlAmStep4.ResumeLayout(False)
        Me.pnlAmStep4.PerformLayout()
        Me.pnlAmAddressInfo.ResumeLayout(False)
        Me.pnlAmAddressInfo.PerformLayout()
        Me.pnlAmAmountStep2.ResumeLayout(False)
        Me.pnlAmAmountStep2.PerformLayout()
        CType(Me.numAmAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAmPayInfo.ResumeLayout(False)
        Me.pnlAmCardInfo.ResumeLayout(False)
        Me.pnlAmCardInfo.PerformLayout()
        CType(Me.picCashRegisterCCType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
