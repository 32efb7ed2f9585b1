<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetup))
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.clbPaymentSources = New System.Windows.Forms.CheckedListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtNewPwConfirm = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtNewPassword = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlFooter = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.btnProxyAdvanced = New System.Windows.Forms.Button()
        Me.txtProxyPw = New System.Windows.Forms.TextBox()
        Me.txtProxyPort = New System.Windows.Forms.TextBox()
        Me.txtProxyUserName = New System.Windows.Forms.TextBox()
        Me.txtProxyAddress = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cbUseProxyForConnection = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnlButtons = New System.Windows.Forms.Panel()
        Me.btnColorDefault = New System.Windows.Forms.Button()
        Me.btnBGColor = New System.Windows.Forms.Button()
        Me.btnInnerBGColor = New System.Windows.Forms.Button()
        Me.btnHeaderColor = New System.Windows.Forms.Button()
        Me.txtBGColor = New System.Windows.Forms.TextBox()
        Me.txtInnerBGColor = New System.Windows.Forms.TextBox()
        Me.txtHeaderColor = New System.Windows.Forms.TextBox()
        Me.chkShowBidder = New System.Windows.Forms.CheckBox()
        Me.btnImportExport = New System.Windows.Forms.Button()
        Me.cmsImportExport = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.chkAutomaticallyImportBidders = New System.Windows.Forms.CheckBox()
        Me.chkShowAddressInformation = New System.Windows.Forms.CheckBox()
        Me.chkMainScreenMaximized = New System.Windows.Forms.CheckBox()
        Me.gbMode = New System.Windows.Forms.GroupBox()
        Me.rbCashRegisterLiveMode = New System.Windows.Forms.RadioButton()
        Me.rbCashRegisterMode = New System.Windows.Forms.RadioButton()
        Me.rbAuctionMode = New System.Windows.Forms.RadioButton()
        Me.numAutoBidNumber = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnClearDatabase = New System.Windows.Forms.Button()
        Me.btnOnlyKeepStatusQcOrQCheckIdIsNotEmpty = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.lblSetupServer = New System.Windows.Forms.Label()
        Me.txtSmsPw = New System.Windows.Forms.TextBox()
        Me.txtSmsClientCode = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.bgColorDialog = New System.Windows.Forms.ColorDialog()
        Me.innerBGColor = New System.Windows.Forms.ColorDialog()
        Me.HeaderColorDialog = New System.Windows.Forms.ColorDialog()
        Me.pnlHeader.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlFooter.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.pnlButtons.SuspendLayout()
        Me.gbMode.SuspendLayout()
        CType(Me.numAutoBidNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.Color.Lavender
        Me.pnlHeader.Controls.Add(Me.Label16)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(772, 18)
        Me.pnlHeader.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(738, 2)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(31, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "        "
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Lavender
        Me.Panel1.Controls.Add(Me.clbPaymentSources)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 18)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(772, 57)
        Me.Panel1.TabIndex = 1
        '
        'clbPaymentSources
        '
        Me.clbPaymentSources.CheckOnClick = True
        Me.clbPaymentSources.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbPaymentSources.FormattingEnabled = True
        Me.clbPaymentSources.HorizontalScrollbar = True
        Me.clbPaymentSources.Location = New System.Drawing.Point(0, 13)
        Me.clbPaymentSources.MultiColumn = True
        Me.clbPaymentSources.Name = "clbPaymentSources"
        Me.clbPaymentSources.Size = New System.Drawing.Size(772, 44)
        Me.clbPaymentSources.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(157, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Payment Source Accepted"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Lavender
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.txtNewPwConfirm)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.txtNewPassword)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 75)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(772, 59)
        Me.Panel2.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(446, 25)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(128, 28)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Reset Password"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(360, 14)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Confirm"
        '
        'txtNewPwConfirm
        '
        Me.txtNewPwConfirm.Location = New System.Drawing.Point(336, 30)
        Me.txtNewPwConfirm.MaxLength = 10
        Me.txtNewPwConfirm.Name = "txtNewPwConfirm"
        Me.txtNewPwConfirm.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNewPwConfirm.Size = New System.Drawing.Size(100, 20)
        Me.txtNewPwConfirm.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(234, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "New"
        '
        'txtNewPassword
        '
        Me.txtNewPassword.Location = New System.Drawing.Point(204, 30)
        Me.txtNewPassword.MaxLength = 10
        Me.txtNewPassword.Name = "txtNewPassword"
        Me.txtNewPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNewPassword.Size = New System.Drawing.Size(100, 20)
        Me.txtNewPassword.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(64, 33)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(134, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Setup Utility Password"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Password"
        '
        'pnlFooter
        '
        Me.pnlFooter.Controls.Add(Me.Panel6)
        Me.pnlFooter.Controls.Add(Me.pnlButtons)
        Me.pnlFooter.Controls.Add(Me.Panel4)
        Me.pnlFooter.Controls.Add(Me.Panel5)
        Me.pnlFooter.Controls.Add(Me.Panel3)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFooter.Location = New System.Drawing.Point(0, 134)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(772, 385)
        Me.pnlFooter.TabIndex = 5
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Lavender
        Me.Panel6.Controls.Add(Me.btnProxyAdvanced)
        Me.Panel6.Controls.Add(Me.txtProxyPw)
        Me.Panel6.Controls.Add(Me.txtProxyPort)
        Me.Panel6.Controls.Add(Me.txtProxyUserName)
        Me.Panel6.Controls.Add(Me.txtProxyAddress)
        Me.Panel6.Controls.Add(Me.Label15)
        Me.Panel6.Controls.Add(Me.Label14)
        Me.Panel6.Controls.Add(Me.Label13)
        Me.Panel6.Controls.Add(Me.Label12)
        Me.Panel6.Controls.Add(Me.cbUseProxyForConnection)
        Me.Panel6.Controls.Add(Me.Label4)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 121)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(772, 83)
        Me.Panel6.TabIndex = 9
        Me.Panel6.Visible = False
        '
        'btnProxyAdvanced
        '
        Me.btnProxyAdvanced.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProxyAdvanced.Location = New System.Drawing.Point(613, 36)
        Me.btnProxyAdvanced.Name = "btnProxyAdvanced"
        Me.btnProxyAdvanced.Size = New System.Drawing.Size(127, 26)
        Me.btnProxyAdvanced.TabIndex = 14
        Me.btnProxyAdvanced.Text = "Advanced"
        Me.btnProxyAdvanced.UseVisualStyleBackColor = True
        '
        'txtProxyPw
        '
        Me.txtProxyPw.Location = New System.Drawing.Point(415, 59)
        Me.txtProxyPw.MaxLength = 20
        Me.txtProxyPw.Name = "txtProxyPw"
        Me.txtProxyPw.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtProxyPw.Size = New System.Drawing.Size(159, 20)
        Me.txtProxyPw.TabIndex = 13
        '
        'txtProxyPort
        '
        Me.txtProxyPort.Location = New System.Drawing.Point(415, 36)
        Me.txtProxyPort.MaxLength = 20
        Me.txtProxyPort.Name = "txtProxyPort"
        Me.txtProxyPort.Size = New System.Drawing.Size(159, 20)
        Me.txtProxyPort.TabIndex = 12
        '
        'txtProxyUserName
        '
        Me.txtProxyUserName.Location = New System.Drawing.Point(100, 59)
        Me.txtProxyUserName.MaxLength = 20
        Me.txtProxyUserName.Name = "txtProxyUserName"
        Me.txtProxyUserName.Size = New System.Drawing.Size(159, 20)
        Me.txtProxyUserName.TabIndex = 11
        '
        'txtProxyAddress
        '
        Me.txtProxyAddress.Location = New System.Drawing.Point(100, 36)
        Me.txtProxyAddress.MaxLength = 20
        Me.txtProxyAddress.Name = "txtProxyAddress"
        Me.txtProxyAddress.Size = New System.Drawing.Size(159, 20)
        Me.txtProxyAddress.TabIndex = 10
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(350, 62)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(61, 13)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "Password"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(350, 39)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(30, 13)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "Port"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(26, 62)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(69, 13)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "User Name"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(42, 39)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 13)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Address"
        '
        'cbUseProxyForConnection
        '
        Me.cbUseProxyForConnection.AutoSize = True
        Me.cbUseProxyForConnection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbUseProxyForConnection.Location = New System.Drawing.Point(15, 16)
        Me.cbUseProxyForConnection.Name = "cbUseProxyForConnection"
        Me.cbUseProxyForConnection.Size = New System.Drawing.Size(254, 17)
        Me.cbUseProxyForConnection.TabIndex = 3
        Me.cbUseProxyForConnection.Text = "Use A Proxy Server For This Connection"
        Me.cbUseProxyForConnection.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Proxy Setup"
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.btnColorDefault)
        Me.pnlButtons.Controls.Add(Me.btnBGColor)
        Me.pnlButtons.Controls.Add(Me.btnInnerBGColor)
        Me.pnlButtons.Controls.Add(Me.btnHeaderColor)
        Me.pnlButtons.Controls.Add(Me.txtBGColor)
        Me.pnlButtons.Controls.Add(Me.txtInnerBGColor)
        Me.pnlButtons.Controls.Add(Me.txtHeaderColor)
        Me.pnlButtons.Controls.Add(Me.chkShowBidder)
        Me.pnlButtons.Controls.Add(Me.btnImportExport)
        Me.pnlButtons.Controls.Add(Me.chkAutomaticallyImportBidders)
        Me.pnlButtons.Controls.Add(Me.chkShowAddressInformation)
        Me.pnlButtons.Controls.Add(Me.chkMainScreenMaximized)
        Me.pnlButtons.Controls.Add(Me.gbMode)
        Me.pnlButtons.Controls.Add(Me.numAutoBidNumber)
        Me.pnlButtons.Controls.Add(Me.Label5)
        Me.pnlButtons.Controls.Add(Me.btnClearDatabase)
        Me.pnlButtons.Controls.Add(Me.btnOnlyKeepStatusQcOrQCheckIdIsNotEmpty)
        Me.pnlButtons.Controls.Add(Me.btnExit)
        Me.pnlButtons.Controls.Add(Me.btnSave)
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtons.Location = New System.Drawing.Point(0, 209)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(772, 176)
        Me.pnlButtons.TabIndex = 8
        '
        'btnColorDefault
        '
        Me.btnColorDefault.Location = New System.Drawing.Point(330, 141)
        Me.btnColorDefault.Name = "btnColorDefault"
        Me.btnColorDefault.Size = New System.Drawing.Size(105, 23)
        Me.btnColorDefault.TabIndex = 21
        Me.btnColorDefault.Text = "Use Default Colors"
        Me.btnColorDefault.UseVisualStyleBackColor = True
        '
        'btnBGColor
        '
        Me.btnBGColor.Location = New System.Drawing.Point(224, 150)
        Me.btnBGColor.Name = "btnBGColor"
        Me.btnBGColor.Size = New System.Drawing.Size(100, 23)
        Me.btnBGColor.TabIndex = 20
        Me.btnBGColor.Text = "Outer Color"
        Me.btnBGColor.UseVisualStyleBackColor = True
        '
        'btnInnerBGColor
        '
        Me.btnInnerBGColor.Location = New System.Drawing.Point(118, 150)
        Me.btnInnerBGColor.Name = "btnInnerBGColor"
        Me.btnInnerBGColor.Size = New System.Drawing.Size(100, 23)
        Me.btnInnerBGColor.TabIndex = 19
        Me.btnInnerBGColor.Text = "Inner Color"
        Me.btnInnerBGColor.UseVisualStyleBackColor = True
        '
        'btnHeaderColor
        '
        Me.btnHeaderColor.Location = New System.Drawing.Point(12, 150)
        Me.btnHeaderColor.Name = "btnHeaderColor"
        Me.btnHeaderColor.Size = New System.Drawing.Size(101, 23)
        Me.btnHeaderColor.TabIndex = 18
        Me.btnHeaderColor.Text = "Header Color"
        Me.btnHeaderColor.UseVisualStyleBackColor = True
        '
        'txtBGColor
        '
        Me.txtBGColor.Location = New System.Drawing.Point(224, 126)
        Me.txtBGColor.Name = "txtBGColor"
        Me.txtBGColor.Size = New System.Drawing.Size(100, 20)
        Me.txtBGColor.TabIndex = 17
        '
        'txtInnerBGColor
        '
        Me.txtInnerBGColor.Location = New System.Drawing.Point(118, 126)
        Me.txtInnerBGColor.Name = "txtInnerBGColor"
        Me.txtInnerBGColor.Size = New System.Drawing.Size(100, 20)
        Me.txtInnerBGColor.TabIndex = 16
        '
        'txtHeaderColor
        '
        Me.txtHeaderColor.Location = New System.Drawing.Point(12, 126)
        Me.txtHeaderColor.Name = "txtHeaderColor"
        Me.txtHeaderColor.Size = New System.Drawing.Size(100, 20)
        Me.txtHeaderColor.TabIndex = 15
        '
        'chkShowBidder
        '
        Me.chkShowBidder.AutoSize = True
        Me.chkShowBidder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowBidder.Location = New System.Drawing.Point(16, 98)
        Me.chkShowBidder.Name = "chkShowBidder"
        Me.chkShowBidder.Size = New System.Drawing.Size(174, 17)
        Me.chkShowBidder.TabIndex = 14
        Me.chkShowBidder.Text = "Show Next Bidder Number"
        Me.chkShowBidder.UseVisualStyleBackColor = True
        Me.chkShowBidder.Visible = False
        '
        'btnImportExport
        '
        Me.btnImportExport.ContextMenuStrip = Me.cmsImportExport
        Me.btnImportExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImportExport.Location = New System.Drawing.Point(555, 98)
        Me.btnImportExport.Name = "btnImportExport"
        Me.btnImportExport.Size = New System.Drawing.Size(205, 26)
        Me.btnImportExport.TabIndex = 13
        Me.btnImportExport.Text = "Import / Export"
        Me.btnImportExport.UseVisualStyleBackColor = True
        '
        'cmsImportExport
        '
        Me.cmsImportExport.Name = "cmsImportExport"
        Me.cmsImportExport.Size = New System.Drawing.Size(61, 4)
        '
        'chkAutomaticallyImportBidders
        '
        Me.chkAutomaticallyImportBidders.AutoSize = True
        Me.chkAutomaticallyImportBidders.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutomaticallyImportBidders.Location = New System.Drawing.Point(16, 76)
        Me.chkAutomaticallyImportBidders.Name = "chkAutomaticallyImportBidders"
        Me.chkAutomaticallyImportBidders.Size = New System.Drawing.Size(186, 17)
        Me.chkAutomaticallyImportBidders.TabIndex = 10
        Me.chkAutomaticallyImportBidders.Text = "Automatically Import Bidders"
        Me.chkAutomaticallyImportBidders.UseVisualStyleBackColor = True
        '
        'chkShowAddressInformation
        '
        Me.chkShowAddressInformation.AutoSize = True
        Me.chkShowAddressInformation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowAddressInformation.Location = New System.Drawing.Point(16, 53)
        Me.chkShowAddressInformation.Name = "chkShowAddressInformation"
        Me.chkShowAddressInformation.Size = New System.Drawing.Size(173, 17)
        Me.chkShowAddressInformation.TabIndex = 9
        Me.chkShowAddressInformation.Text = "Show Address Information"
        Me.chkShowAddressInformation.UseVisualStyleBackColor = True
        '
        'chkMainScreenMaximized
        '
        Me.chkMainScreenMaximized.AutoSize = True
        Me.chkMainScreenMaximized.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMainScreenMaximized.Location = New System.Drawing.Point(16, 30)
        Me.chkMainScreenMaximized.Name = "chkMainScreenMaximized"
        Me.chkMainScreenMaximized.Size = New System.Drawing.Size(159, 17)
        Me.chkMainScreenMaximized.TabIndex = 8
        Me.chkMainScreenMaximized.Text = "Main Screen Maximized"
        Me.chkMainScreenMaximized.UseVisualStyleBackColor = True
        '
        'gbMode
        '
        Me.gbMode.Controls.Add(Me.rbCashRegisterLiveMode)
        Me.gbMode.Controls.Add(Me.rbCashRegisterMode)
        Me.gbMode.Controls.Add(Me.rbAuctionMode)
        Me.gbMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbMode.Location = New System.Drawing.Point(266, 3)
        Me.gbMode.Name = "gbMode"
        Me.gbMode.Size = New System.Drawing.Size(188, 100)
        Me.gbMode.TabIndex = 7
        Me.gbMode.TabStop = False
        Me.gbMode.Text = "Choose a qCheck Mode"
        '
        'rbCashRegisterLiveMode
        '
        Me.rbCashRegisterLiveMode.AutoSize = True
        Me.rbCashRegisterLiveMode.Location = New System.Drawing.Point(18, 74)
        Me.rbCashRegisterLiveMode.Name = "rbCashRegisterLiveMode"
        Me.rbCashRegisterLiveMode.Size = New System.Drawing.Size(167, 17)
        Me.rbCashRegisterLiveMode.TabIndex = 2
        Me.rbCashRegisterLiveMode.TabStop = True
        Me.rbCashRegisterLiveMode.Text = "Cash Register Live Mode"
        Me.rbCashRegisterLiveMode.UseVisualStyleBackColor = True
        '
        'rbCashRegisterMode
        '
        Me.rbCashRegisterMode.AutoSize = True
        Me.rbCashRegisterMode.Location = New System.Drawing.Point(18, 47)
        Me.rbCashRegisterMode.Name = "rbCashRegisterMode"
        Me.rbCashRegisterMode.Size = New System.Drawing.Size(139, 17)
        Me.rbCashRegisterMode.TabIndex = 1
        Me.rbCashRegisterMode.TabStop = True
        Me.rbCashRegisterMode.Text = "Cash Register Mode"
        Me.rbCashRegisterMode.UseVisualStyleBackColor = True
        '
        'rbAuctionMode
        '
        Me.rbAuctionMode.AutoSize = True
        Me.rbAuctionMode.Location = New System.Drawing.Point(18, 20)
        Me.rbAuctionMode.Name = "rbAuctionMode"
        Me.rbAuctionMode.Size = New System.Drawing.Size(103, 17)
        Me.rbAuctionMode.TabIndex = 0
        Me.rbAuctionMode.TabStop = True
        Me.rbAuctionMode.Text = "Auction Mode"
        Me.rbAuctionMode.UseVisualStyleBackColor = True
        '
        'numAutoBidNumber
        '
        Me.numAutoBidNumber.Enabled = False
        Me.numAutoBidNumber.Location = New System.Drawing.Point(179, 7)
        Me.numAutoBidNumber.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.numAutoBidNumber.Name = "numAutoBidNumber"
        Me.numAutoBidNumber.Size = New System.Drawing.Size(75, 20)
        Me.numAutoBidNumber.TabIndex = 6
        Me.numAutoBidNumber.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(151, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Current Auto Bid Number:"
        Me.Label5.Visible = False
        '
        'btnClearDatabase
        '
        Me.btnClearDatabase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearDatabase.Location = New System.Drawing.Point(555, 56)
        Me.btnClearDatabase.Name = "btnClearDatabase"
        Me.btnClearDatabase.Size = New System.Drawing.Size(205, 26)
        Me.btnClearDatabase.TabIndex = 3
        Me.btnClearDatabase.Text = "Clear Database"
        Me.btnClearDatabase.UseVisualStyleBackColor = True
        '
        'btnOnlyKeepStatusQcOrQCheckIdIsNotEmpty
        '
        Me.btnOnlyKeepStatusQcOrQCheckIdIsNotEmpty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOnlyKeepStatusQcOrQCheckIdIsNotEmpty.Location = New System.Drawing.Point(555, 12)
        Me.btnOnlyKeepStatusQcOrQCheckIdIsNotEmpty.Name = "btnOnlyKeepStatusQcOrQCheckIdIsNotEmpty"
        Me.btnOnlyKeepStatusQcOrQCheckIdIsNotEmpty.Size = New System.Drawing.Size(205, 38)
        Me.btnOnlyKeepStatusQcOrQCheckIdIsNotEmpty.TabIndex = 2
        Me.btnOnlyKeepStatusQcOrQCheckIdIsNotEmpty.Text = "Only Keep Status=QC OR qCheckID Is Not Empty"
        Me.btnOnlyKeepStatusQcOrQCheckIdIsNotEmpty.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(672, 143)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(88, 26)
        Me.btnExit.TabIndex = 1
        Me.btnExit.Text = "&Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(555, 143)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(88, 26)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 113)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(772, 8)
        Me.Panel4.TabIndex = 7
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Lavender
        Me.Panel5.Controls.Add(Me.lblSetupServer)
        Me.Panel5.Controls.Add(Me.txtSmsPw)
        Me.Panel5.Controls.Add(Me.txtSmsClientCode)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 9)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(772, 104)
        Me.Panel5.TabIndex = 6
        '
        'lblSetupServer
        '
        Me.lblSetupServer.AutoSize = True
        Me.lblSetupServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetupServer.Location = New System.Drawing.Point(368, 43)
        Me.lblSetupServer.Name = "lblSetupServer"
        Me.lblSetupServer.Size = New System.Drawing.Size(0, 13)
        Me.lblSetupServer.TabIndex = 12
        '
        'txtSmsPw
        '
        Me.txtSmsPw.Location = New System.Drawing.Point(142, 43)
        Me.txtSmsPw.MaxLength = 10
        Me.txtSmsPw.Name = "txtSmsPw"
        Me.txtSmsPw.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSmsPw.Size = New System.Drawing.Size(124, 20)
        Me.txtSmsPw.TabIndex = 8
        '
        'txtSmsClientCode
        '
        Me.txtSmsClientCode.Location = New System.Drawing.Point(142, 23)
        Me.txtSmsClientCode.MaxLength = 20
        Me.txtSmsClientCode.Name = "txtSmsClientCode"
        Me.txtSmsClientCode.Size = New System.Drawing.Size(124, 20)
        Me.txtSmsClientCode.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(64, 44)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 13)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Password"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(64, 26)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Client Code"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(117, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "SMS Service Setup"
        '
        'Panel3
        '
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(772, 9)
        Me.Panel3.TabIndex = 0
        '
        'frmSetup
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(772, 519)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSetup"
        Me.Text = "Setup Utility"
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlHeader.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlFooter.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.pnlButtons.ResumeLayout(False)
        Me.pnlButtons.PerformLayout()
        Me.gbMode.ResumeLayout(False)
        Me.gbMode.PerformLayout()
        CType(Me.numAutoBidNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClearDatabase As System.Windows.Forms.Button
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents clbPaymentSources As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtNewPwConfirm As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtNewPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents btnProxyAdvanced As System.Windows.Forms.Button
    Friend WithEvents txtProxyPw As System.Windows.Forms.TextBox
    Friend WithEvents txtProxyPort As System.Windows.Forms.TextBox
    Friend WithEvents txtProxyUserName As System.Windows.Forms.TextBox
    Friend WithEvents txtProxyAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cbUseProxyForConnection As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents gbMode As System.Windows.Forms.GroupBox
    Friend WithEvents rbCashRegisterLiveMode As System.Windows.Forms.RadioButton
    Friend WithEvents rbCashRegisterMode As System.Windows.Forms.RadioButton
    Friend WithEvents rbAuctionMode As System.Windows.Forms.RadioButton
    Friend WithEvents numAutoBidNumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents btnOnlyKeepStatusQcOrQCheckIdIsNotEmpty As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents txtSmsPw As System.Windows.Forms.TextBox
    Friend WithEvents txtSmsClientCode As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents chkAutomaticallyImportBidders As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowAddressInformation As System.Windows.Forms.CheckBox
    Friend WithEvents chkMainScreenMaximized As System.Windows.Forms.CheckBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnImportExport As System.Windows.Forms.Button
    Friend WithEvents cmsImportExport As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblSetupServer As System.Windows.Forms.Label
    Friend WithEvents chkShowBidder As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtHeaderColor As System.Windows.Forms.TextBox
    Friend WithEvents txtInnerBGColor As System.Windows.Forms.TextBox
    Friend WithEvents txtBGColor As System.Windows.Forms.TextBox
    Friend WithEvents btnHeaderColor As System.Windows.Forms.Button
    Friend WithEvents btnInnerBGColor As System.Windows.Forms.Button
    Friend WithEvents btnBGColor As System.Windows.Forms.Button
    Friend WithEvents btnColorDefault As System.Windows.Forms.Button
    Friend WithEvents bgColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents innerBGColor As System.Windows.Forms.ColorDialog
    Friend WithEvents HeaderColorDialog As System.Windows.Forms.ColorDialog

End Class
