Partial Public Class FrmInv
    Inherits System.Windows.Forms.Form

    'Note: the following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmInv))
        Me.lblOutStand = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.lblGstAmount = New System.Windows.Forms.Label()
        Me.lblFax = New System.Windows.Forms.Label()
        Me.lblBCountry = New System.Windows.Forms.Label()
        Me.lblBPostalCode = New System.Windows.Forms.Label()
        Me.lblEmpCode = New System.Windows.Forms.Label()
        Me.lblRemarks = New System.Windows.Forms.Label()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.lblBProvince = New System.Windows.Forms.Label()
        Me.lblBCity = New System.Windows.Forms.Label()
        Me.lblBAddr2 = New System.Windows.Forms.Label()
        Me.lblBAddr1 = New System.Windows.Forms.Label()
        Me.lblBName = New System.Windows.Forms.Label()
        Me.lblbAtten = New System.Windows.Forms.Label()
        Me.lblCust_ID = New System.Windows.Forms.Label()
        Me.lblGstText = New System.Windows.Forms.Label()
        Me.lblPosted = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblDueDate = New System.Windows.Forms.Label()
        Me.lblInvoice = New System.Windows.Forms.Label()
        Me.lblInvDate = New System.Windows.Forms.Label()
        Me.LblSalesMan = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblFaxCap = New System.Windows.Forms.Label()
        Me.lblPhoneCap = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.MnuInv = New System.Windows.Forms.MenuStrip()
        Me.mnuFind = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvFindInvSch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvFindQuickSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvFindSearchByDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNewInvoice = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditInvHeader = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditInvDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuEditCustomer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditSalesMan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHandShip = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrevious = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNext = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSchByDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewInvoiceHeader = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuViewCustomerInformation = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintInvoice = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPrintEnvelope = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPost = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPostInvoice = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPostReOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStatusVoid = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuStatusBD = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvPayment = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPaymentPayInvoice = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPaymentAllTransactions = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPaymentCustomerTotalOutstanding = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvoiceExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSFind = New System.Windows.Forms.ToolStripButton()
        Me.TSFindQS = New System.Windows.Forms.ToolStripButton()
        Me.TSFindDetail = New System.Windows.Forms.ToolStripButton()
        Me.TSNew = New System.Windows.Forms.ToolStripButton()
        Me.TSEDIT = New System.Windows.Forms.ToolStripButton()
        Me.TSPrevious = New System.Windows.Forms.ToolStripButton()
        Me.TSNext = New System.Windows.Forms.ToolStripButton()
        Me.TSClose = New System.Windows.Forms.ToolStripButton()
        Me.TSPrint = New System.Windows.Forms.ToolStripButton()
        Me.TSExit = New System.Windows.Forms.ToolStripButton()
        Me.llEMail = New System.Windows.Forms.LinkLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblSAddr2 = New System.Windows.Forms.Label()
        Me.lblSAddr1 = New System.Windows.Forms.Label()
        Me.lblSName = New System.Windows.Forms.Label()
        Me.lblSCountry = New System.Windows.Forms.Label()
        Me.lblSAtten = New System.Windows.Forms.Label()
        Me.lblSPostalCode = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblSProvince = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lblSCity = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lblPONum = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblInvTotal = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblPstAmount = New System.Windows.Forms.Label()
        Me.lblPstText = New System.Windows.Forms.Label()
        Me.lblHandShip = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblVoid = New System.Windows.Forms.Label()
        Me.lblBadDebt = New System.Windows.Forms.Label()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.lblPaid = New System.Windows.Forms.Label()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MnuInv.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblOutStand
        '
        Me.lblOutStand.BackColor = System.Drawing.Color.SkyBlue
        Me.lblOutStand.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOutStand.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutStand.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblOutStand, "GenInv_Form_FrmInv.htm#FrmInv_lblOutStand")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblOutStand, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOutStand.Location = New System.Drawing.Point(650, 656)
        Me.lblOutStand.Name = "lblOutStand"
        Me.CNetHelpProvider.SetShowHelp(Me.lblOutStand, True)
        Me.lblOutStand.Size = New System.Drawing.Size(138, 18)
        Me.lblOutStand.TabIndex = 173
        Me.lblOutStand.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label14, "GenInv_Form_FrmInv.htm#FrmInv_Label14")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label14, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label14.Location = New System.Drawing.Point(482, 656)
        Me.Label14.Name = "Label14"
        Me.CNetHelpProvider.SetShowHelp(Me.Label14, True)
        Me.Label14.Size = New System.Drawing.Size(167, 18)
        Me.Label14.TabIndex = 172
        Me.Label14.Text = "Total Outstanding:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotal
        '
        Me.lblTotal.BackColor = System.Drawing.Color.SkyBlue
        Me.lblTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotal.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblTotal, "GenInv_Form_FrmInv.htm#FrmInv_lblTotal")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblTotal, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblTotal.Location = New System.Drawing.Point(650, 636)
        Me.lblTotal.Name = "lblTotal"
        Me.CNetHelpProvider.SetShowHelp(Me.lblTotal, True)
        Me.lblTotal.Size = New System.Drawing.Size(138, 18)
        Me.lblTotal.TabIndex = 171
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGstAmount
        '
        Me.lblGstAmount.BackColor = System.Drawing.Color.White
        Me.lblGstAmount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGstAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGstAmount.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblGstAmount, "GenInv_Form_FrmInv.htm#FrmInv_lblGstAmount")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblGstAmount, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblGstAmount.Location = New System.Drawing.Point(227, 626)
        Me.lblGstAmount.Name = "lblGstAmount"
        Me.CNetHelpProvider.SetShowHelp(Me.lblGstAmount, True)
        Me.lblGstAmount.Size = New System.Drawing.Size(135, 18)
        Me.lblGstAmount.TabIndex = 170
        Me.lblGstAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFax
        '
        Me.lblFax.BackColor = System.Drawing.Color.White
        Me.lblFax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFax.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblFax, "GenInv_Form_FrmInv.htm#FrmInv_lblFax")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblFax, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFax.Location = New System.Drawing.Point(758, 210)
        Me.lblFax.Name = "lblFax"
        Me.CNetHelpProvider.SetShowHelp(Me.lblFax, True)
        Me.lblFax.Size = New System.Drawing.Size(161, 18)
        Me.lblFax.TabIndex = 168
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBCountry
        '
        Me.lblBCountry.BackColor = System.Drawing.Color.White
        Me.lblBCountry.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBCountry.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblBCountry, "GenInv_Form_FrmInv.htm#FrmInv_lblBCountry")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblBCountry, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblBCountry.Location = New System.Drawing.Point(381, 259)
        Me.lblBCountry.Name = "lblBCountry"
        Me.CNetHelpProvider.SetShowHelp(Me.lblBCountry, True)
        Me.lblBCountry.Size = New System.Drawing.Size(233, 18)
        Me.lblBCountry.TabIndex = 167
        Me.lblBCountry.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBPostalCode
        '
        Me.lblBPostalCode.BackColor = System.Drawing.Color.White
        Me.lblBPostalCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBPostalCode.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblBPostalCode, "GenInv_Form_FrmInv.htm#FrmInv_lblBPostalCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblBPostalCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblBPostalCode.Location = New System.Drawing.Point(583, 234)
        Me.lblBPostalCode.Name = "lblBPostalCode"
        Me.CNetHelpProvider.SetShowHelp(Me.lblBPostalCode, True)
        Me.lblBPostalCode.Size = New System.Drawing.Size(144, 18)
        Me.lblBPostalCode.TabIndex = 166
        Me.lblBPostalCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEmpCode
        '
        Me.lblEmpCode.BackColor = System.Drawing.Color.White
        Me.lblEmpCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEmpCode.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblEmpCode, "GenInv_Form_FrmInv.htm#FrmInv_lblEmpCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblEmpCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblEmpCode.Location = New System.Drawing.Point(179, 531)
        Me.lblEmpCode.Name = "lblEmpCode"
        Me.CNetHelpProvider.SetShowHelp(Me.lblEmpCode, True)
        Me.lblEmpCode.Size = New System.Drawing.Size(216, 18)
        Me.lblEmpCode.TabIndex = 165
        Me.lblEmpCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRemarks
        '
        Me.lblRemarks.BackColor = System.Drawing.Color.White
        Me.lblRemarks.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRemarks.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblRemarks, "GenInv_Form_FrmInv.htm#FrmInv_lblRemarks")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblRemarks, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblRemarks.Location = New System.Drawing.Point(179, 477)
        Me.lblRemarks.Name = "lblRemarks"
        Me.CNetHelpProvider.SetShowHelp(Me.lblRemarks, True)
        Me.lblRemarks.Size = New System.Drawing.Size(747, 40)
        Me.lblRemarks.TabIndex = 164
        Me.lblRemarks.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRemarks.UseMnemonic = False
        '
        'lblPhone
        '
        Me.lblPhone.BackColor = System.Drawing.Color.White
        Me.lblPhone.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPhone.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPhone, "GenInv_Form_FrmInv.htm#FrmInv_lblPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPhone.Location = New System.Drawing.Point(758, 186)
        Me.lblPhone.Name = "lblPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPhone, True)
        Me.lblPhone.Size = New System.Drawing.Size(161, 18)
        Me.lblPhone.TabIndex = 163
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBProvince
        '
        Me.lblBProvince.BackColor = System.Drawing.Color.White
        Me.lblBProvince.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBProvince.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblBProvince, "GenInv_Form_FrmInv.htm#FrmInv_lblBProvince")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblBProvince, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblBProvince.Location = New System.Drawing.Point(179, 259)
        Me.lblBProvince.Name = "lblBProvince"
        Me.CNetHelpProvider.SetShowHelp(Me.lblBProvince, True)
        Me.lblBProvince.Size = New System.Drawing.Size(49, 18)
        Me.lblBProvince.TabIndex = 162
        Me.lblBProvince.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBCity
        '
        Me.lblBCity.BackColor = System.Drawing.Color.White
        Me.lblBCity.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBCity.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblBCity, "GenInv_Form_FrmInv.htm#FrmInv_lblBCity")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblBCity, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblBCity.Location = New System.Drawing.Point(179, 235)
        Me.lblBCity.Name = "lblBCity"
        Me.CNetHelpProvider.SetShowHelp(Me.lblBCity, True)
        Me.lblBCity.Size = New System.Drawing.Size(249, 18)
        Me.lblBCity.TabIndex = 161
        Me.lblBCity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBAddr2
        '
        Me.lblBAddr2.BackColor = System.Drawing.Color.White
        Me.lblBAddr2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBAddr2.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblBAddr2, "GenInv_Form_FrmInv.htm#FrmInv_lblBAddr2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblBAddr2, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblBAddr2.Location = New System.Drawing.Point(179, 210)
        Me.lblBAddr2.Name = "lblBAddr2"
        Me.CNetHelpProvider.SetShowHelp(Me.lblBAddr2, True)
        Me.lblBAddr2.Size = New System.Drawing.Size(402, 18)
        Me.lblBAddr2.TabIndex = 160
        Me.lblBAddr2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBAddr1
        '
        Me.lblBAddr1.BackColor = System.Drawing.Color.White
        Me.lblBAddr1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBAddr1.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblBAddr1, "GenInv_Form_FrmInv.htm#FrmInv_lblBAddr1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblBAddr1, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblBAddr1.Location = New System.Drawing.Point(179, 186)
        Me.lblBAddr1.Name = "lblBAddr1"
        Me.CNetHelpProvider.SetShowHelp(Me.lblBAddr1, True)
        Me.lblBAddr1.Size = New System.Drawing.Size(402, 18)
        Me.lblBAddr1.TabIndex = 159
        Me.lblBAddr1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBName
        '
        Me.lblBName.BackColor = System.Drawing.Color.White
        Me.lblBName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBName.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblBName, "GenInv_Form_FrmInv.htm#FrmInv_lblBName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblBName, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblBName.Location = New System.Drawing.Point(179, 161)
        Me.lblBName.Name = "lblBName"
        Me.CNetHelpProvider.SetShowHelp(Me.lblBName, True)
        Me.lblBName.Size = New System.Drawing.Size(466, 18)
        Me.lblBName.TabIndex = 158
        Me.lblBName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblbAtten
        '
        Me.lblbAtten.BackColor = System.Drawing.Color.White
        Me.lblbAtten.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblbAtten.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblbAtten, "GenInv_Form_FrmInv.htm#FrmInv_lblbAtten")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblbAtten, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblbAtten.Location = New System.Drawing.Point(549, 137)
        Me.lblbAtten.Name = "lblbAtten"
        Me.CNetHelpProvider.SetShowHelp(Me.lblbAtten, True)
        Me.lblbAtten.Size = New System.Drawing.Size(321, 18)
        Me.lblbAtten.TabIndex = 157
        Me.lblbAtten.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCust_ID
        '
        Me.lblCust_ID.BackColor = System.Drawing.Color.White
        Me.lblCust_ID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCust_ID.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblCust_ID, "GenInv_Form_FrmInv.htm#FrmInv_lblCust_ID")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblCust_ID, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCust_ID.Location = New System.Drawing.Point(179, 137)
        Me.lblCust_ID.Name = "lblCust_ID"
        Me.CNetHelpProvider.SetShowHelp(Me.lblCust_ID, True)
        Me.lblCust_ID.Size = New System.Drawing.Size(223, 18)
        Me.lblCust_ID.TabIndex = 156
        Me.lblCust_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGstText
        '
        Me.lblGstText.BackColor = System.Drawing.Color.Transparent
        Me.lblGstText.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblGstText, "GenInv_Form_FrmInv.htm#FrmInv_lblGstText")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblGstText, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblGstText.Location = New System.Drawing.Point(13, 626)
        Me.lblGstText.Name = "lblGstText"
        Me.CNetHelpProvider.SetShowHelp(Me.lblGstText, True)
        Me.lblGstText.Size = New System.Drawing.Size(213, 18)
        Me.lblGstText.TabIndex = 155
        Me.lblGstText.Text = "GST:"
        Me.lblGstText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPosted
        '
        Me.lblPosted.BackColor = System.Drawing.Color.SkyBlue
        Me.lblPosted.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPosted.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPosted.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPosted, "GenInv_Form_FrmInv.htm#FrmInv_lblPosted")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPosted, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPosted.Location = New System.Drawing.Point(725, 106)
        Me.lblPosted.Name = "lblPosted"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPosted, True)
        Me.lblPosted.Size = New System.Drawing.Size(145, 20)
        Me.lblPosted.TabIndex = 152
        Me.lblPosted.Text = "Posted"
        Me.lblPosted.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox2, "GenInv_Form_FrmInv.htm#FrmInv_GroupBox2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 586)
        Me.GroupBox2.Name = "GroupBox2"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(945, 2)
        Me.GroupBox2.TabIndex = 151
        Me.GroupBox2.TabStop = False
        '
        'lblDueDate
        '
        Me.lblDueDate.BackColor = System.Drawing.Color.SkyBlue
        Me.lblDueDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDueDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDueDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblDueDate, "GenInv_Form_FrmInv.htm#FrmInv_lblDueDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblDueDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDueDate.Location = New System.Drawing.Point(685, 66)
        Me.lblDueDate.Name = "lblDueDate"
        Me.CNetHelpProvider.SetShowHelp(Me.lblDueDate, True)
        Me.lblDueDate.Size = New System.Drawing.Size(241, 21)
        Me.lblDueDate.TabIndex = 150
        Me.lblDueDate.Text = "Due Date:"
        Me.lblDueDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInvoice
        '
        Me.lblInvoice.BackColor = System.Drawing.Color.SkyBlue
        Me.lblInvoice.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInvoice.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblInvoice.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoice.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblInvoice, "GenInv_Form_FrmInv.htm#FrmInv_lblInvoice")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblInvoice, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInvoice.Location = New System.Drawing.Point(381, 66)
        Me.lblInvoice.Name = "lblInvoice"
        Me.CNetHelpProvider.SetShowHelp(Me.lblInvoice, True)
        Me.lblInvoice.Size = New System.Drawing.Size(161, 25)
        Me.lblInvoice.TabIndex = 149
        Me.lblInvoice.Text = "Invoice Number"
        Me.lblInvoice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInvDate
        '
        Me.lblInvDate.BackColor = System.Drawing.Color.SkyBlue
        Me.lblInvDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInvDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblInvDate, "GenInv_Form_FrmInv.htm#FrmInv_lblInvDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblInvDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInvDate.Location = New System.Drawing.Point(11, 66)
        Me.lblInvDate.Name = "lblInvDate"
        Me.CNetHelpProvider.SetShowHelp(Me.lblInvDate, True)
        Me.lblInvDate.Size = New System.Drawing.Size(242, 21)
        Me.lblInvDate.TabIndex = 148
        Me.lblInvDate.Text = "Invoice Date:"
        Me.lblInvDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblSalesMan
        '
        Me.LblSalesMan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSalesMan.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.LblSalesMan, "GenInv_Form_FrmInv.htm#FrmInv_LblSalesMan")
        Me.CNetHelpProvider.SetHelpNavigator(Me.LblSalesMan, System.Windows.Forms.HelpNavigator.Topic)
        Me.LblSalesMan.Location = New System.Drawing.Point(403, 531)
        Me.LblSalesMan.Name = "LblSalesMan"
        Me.CNetHelpProvider.SetShowHelp(Me.LblSalesMan, True)
        Me.LblSalesMan.Size = New System.Drawing.Size(315, 18)
        Me.LblSalesMan.TabIndex = 147
        Me.LblSalesMan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblSalesMan.UseMnemonic = False
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label16, "GenInv_Form_FrmInv.htm#FrmInv_Label16")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label16, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label16.Location = New System.Drawing.Point(10, 531)
        Me.Label16.Name = "Label16"
        Me.CNetHelpProvider.SetShowHelp(Me.Label16, True)
        Me.Label16.Size = New System.Drawing.Size(168, 18)
        Me.Label16.TabIndex = 145
        Me.Label16.Text = "Salesman ID:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label9, "GenInv_Form_FrmInv.htm#FrmInv_Label9")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(482, 636)
        Me.Label9.Name = "Label9"
        Me.CNetHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(167, 18)
        Me.Label9.TabIndex = 142
        Me.Label9.Text = "Invoice Total:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFaxCap
        '
        Me.lblFaxCap.BackColor = System.Drawing.Color.Transparent
        Me.lblFaxCap.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblFaxCap, "GenInv_Form_FrmInv.htm#FrmInv_lblFaxCap")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblFaxCap, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFaxCap.Location = New System.Drawing.Point(669, 210)
        Me.lblFaxCap.Name = "lblFaxCap"
        Me.CNetHelpProvider.SetShowHelp(Me.lblFaxCap, True)
        Me.lblFaxCap.Size = New System.Drawing.Size(88, 18)
        Me.lblFaxCap.TabIndex = 132
        Me.lblFaxCap.Text = "FAX:"
        Me.lblFaxCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPhoneCap
        '
        Me.lblPhoneCap.BackColor = System.Drawing.Color.Transparent
        Me.lblPhoneCap.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPhoneCap, "GenInv_Form_FrmInv.htm#FrmInv_lblPhoneCap")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPhoneCap, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPhoneCap.Location = New System.Drawing.Point(647, 186)
        Me.lblPhoneCap.Name = "lblPhoneCap"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPhoneCap, True)
        Me.lblPhoneCap.Size = New System.Drawing.Size(110, 18)
        Me.lblPhoneCap.TabIndex = 131
        Me.lblPhoneCap.Text = "Telephone #:"
        Me.lblPhoneCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label13, "GenInv_Form_FrmInv.htm#FrmInv_Label13")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label13, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label13.Location = New System.Drawing.Point(241, 259)
        Me.Label13.Name = "Label13"
        Me.CNetHelpProvider.SetShowHelp(Me.Label13, True)
        Me.Label13.Size = New System.Drawing.Size(139, 18)
        Me.Label13.TabIndex = 137
        Me.Label13.Text = "Country:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label12, "GenInv_Form_FrmInv.htm#FrmInv_Label12")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label12, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label12.Location = New System.Drawing.Point(10, 485)
        Me.Label12.Name = "Label12"
        Me.CNetHelpProvider.SetShowHelp(Me.Label12, True)
        Me.Label12.Size = New System.Drawing.Size(168, 32)
        Me.Label12.TabIndex = 136
        Me.Label12.Text = "Remarks:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "GenInv_Form_FrmInv.htm#FrmInv_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 97)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(945, 2)
        Me.GroupBox1.TabIndex = 135
        Me.GroupBox1.TabStop = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label10, "GenInv_Form_FrmInv.htm#FrmInv_Label10")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label10, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label10.Location = New System.Drawing.Point(444, 137)
        Me.Label10.Name = "Label10"
        Me.CNetHelpProvider.SetShowHelp(Me.Label10, True)
        Me.Label10.Size = New System.Drawing.Size(104, 18)
        Me.Label10.TabIndex = 133
        Me.Label10.Text = "Billing Contact:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label7, "GenInv_Form_FrmInv.htm#FrmInv_Label7")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(440, 234)
        Me.Label7.Name = "Label7"
        Me.CNetHelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(142, 18)
        Me.Label7.TabIndex = 124
        Me.Label7.Text = "Postal /Zip Code:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label6, "GenInv_Form_FrmInv.htm#FrmInv_Label6")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(10, 259)
        Me.Label6.Name = "Label6"
        Me.CNetHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(168, 18)
        Me.Label6.TabIndex = 130
        Me.Label6.Text = "Province / State:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label5, "GenInv_Form_FrmInv.htm#FrmInv_Label5")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(10, 235)
        Me.Label5.Name = "Label5"
        Me.CNetHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(168, 18)
        Me.Label5.TabIndex = 129
        Me.Label5.Text = "City:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label4, "GenInv_Form_FrmInv.htm#FrmInv_Label4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(10, 210)
        Me.Label4.Name = "Label4"
        Me.CNetHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(168, 18)
        Me.Label4.TabIndex = 128
        Me.Label4.Text = "Address Line 2:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "GenInv_Form_FrmInv.htm#FrmInv_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(10, 186)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(168, 18)
        Me.Label3.TabIndex = 127
        Me.Label3.Text = "Address Line 1:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "GenInv_Form_FrmInv.htm#FrmInv_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(10, 161)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(168, 18)
        Me.Label2.TabIndex = 126
        Me.Label2.Text = "Customer Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "GenInv_Form_FrmInv.htm#FrmInv_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(10, 137)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(168, 18)
        Me.Label1.TabIndex = 125
        Me.Label1.Text = "Customer Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MnuInv
        '
        Me.MnuInv.BackColor = System.Drawing.Color.LightSteelBlue
        Me.MnuInv.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFind, Me.mnuNewInvoice, Me.mnuEdit, Me.mnuHandShip, Me.mnuPrevious, Me.mnuNext, Me.mnuSchByDetail, Me.mnuView, Me.mnuPrint, Me.mnuPost, Me.mnuStatus, Me.mnuInvPayment, Me.mnuInvoiceExit})
        Me.MnuInv.Location = New System.Drawing.Point(0, 0)
        Me.MnuInv.Name = "MnuInv"
        Me.MnuInv.Size = New System.Drawing.Size(944, 24)
        Me.MnuInv.TabIndex = 251
        Me.MnuInv.Text = "MenuStrip1"
        '
        'mnuFind
        '
        Me.mnuFind.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInvFindInvSch, Me.mnuInvFindQuickSearch, Me.mnuInvFindSearchByDetail})
        Me.mnuFind.Name = "mnuFind"
        Me.mnuFind.Size = New System.Drawing.Size(82, 20)
        Me.mnuFind.Text = "&Find/Search"
        Me.mnuFind.ToolTipText = "Search Previously created Invoices"
        '
        'mnuInvFindInvSch
        '
        Me.mnuInvFindInvSch.Name = "mnuInvFindInvSch"
        Me.mnuInvFindInvSch.Size = New System.Drawing.Size(317, 22)
        Me.mnuInvFindInvSch.Text = "&Search Invoice by Customer / Invoice Number"
        Me.mnuInvFindInvSch.ToolTipText = "Search Invoice by Customer and Invoice Number"
        '
        'mnuInvFindQuickSearch
        '
        Me.mnuInvFindQuickSearch.Name = "mnuInvFindQuickSearch"
        Me.mnuInvFindQuickSearch.Size = New System.Drawing.Size(317, 22)
        Me.mnuInvFindQuickSearch.Text = "&Quick Search"
        Me.mnuInvFindQuickSearch.ToolTipText = "Search Invoice by Invoice Number or Work Order Number"
        '
        'mnuInvFindSearchByDetail
        '
        Me.mnuInvFindSearchByDetail.Name = "mnuInvFindSearchByDetail"
        Me.mnuInvFindSearchByDetail.Size = New System.Drawing.Size(317, 22)
        Me.mnuInvFindSearchByDetail.Text = "Search &Detail"
        Me.mnuInvFindSearchByDetail.ToolTipText = "Search by Invoice Detail Information"
        '
        'mnuNewInvoice
        '
        Me.mnuNewInvoice.Name = "mnuNewInvoice"
        Me.mnuNewInvoice.Size = New System.Drawing.Size(43, 20)
        Me.mnuNewInvoice.Text = "&New"
        Me.mnuNewInvoice.ToolTipText = "Create A New Invoice"
        '
        'mnuEdit
        '
        Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditInvHeader, Me.mnuEditInvDetail, Me.ToolStripSeparator2, Me.mnuEditCustomer, Me.mnuEditSalesMan})
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(39, 20)
        Me.mnuEdit.Text = "&Edit"
        Me.mnuEdit.ToolTipText = "Edit (Change) Invoice"
        '
        'mnuEditInvHeader
        '
        Me.mnuEditInvHeader.Name = "mnuEditInvHeader"
        Me.mnuEditInvHeader.Size = New System.Drawing.Size(153, 22)
        Me.mnuEditInvHeader.Text = "&Invoice Header"
        Me.mnuEditInvHeader.ToolTipText = "Edit (Modify) Customer information on the Invoice"
        '
        'mnuEditInvDetail
        '
        Me.mnuEditInvDetail.Name = "mnuEditInvDetail"
        Me.mnuEditInvDetail.Size = New System.Drawing.Size(153, 22)
        Me.mnuEditInvDetail.Text = "Invoice &Detail"
        Me.mnuEditInvDetail.ToolTipText = "Change (Modify) Invoice Detail"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(150, 6)
        '
        'mnuEditCustomer
        '
        Me.mnuEditCustomer.Name = "mnuEditCustomer"
        Me.mnuEditCustomer.Size = New System.Drawing.Size(153, 22)
        Me.mnuEditCustomer.Text = "&Customer"
        Me.mnuEditCustomer.ToolTipText = "Change (Modify) Customer Profile"
        '
        'mnuEditSalesMan
        '
        Me.mnuEditSalesMan.Name = "mnuEditSalesMan"
        Me.mnuEditSalesMan.Size = New System.Drawing.Size(153, 22)
        Me.mnuEditSalesMan.Text = "&Salesman"
        Me.mnuEditSalesMan.ToolTipText = "Modify / Change Salespersons profile"
        '
        'mnuHandShip
        '
        Me.mnuHandShip.Name = "mnuHandShip"
        Me.mnuHandShip.Size = New System.Drawing.Size(126, 20)
        Me.mnuHandShip.Text = "&Handling / Shipping"
        '
        'mnuPrevious
        '
        Me.mnuPrevious.Name = "mnuPrevious"
        Me.mnuPrevious.Size = New System.Drawing.Size(64, 20)
        Me.mnuPrevious.Text = "Pre&vious"
        Me.mnuPrevious.ToolTipText = "Move to Previous Invoice"
        '
        'mnuNext
        '
        Me.mnuNext.Name = "mnuNext"
        Me.mnuNext.Size = New System.Drawing.Size(43, 20)
        Me.mnuNext.Text = "Nex&t"
        Me.mnuNext.ToolTipText = "Move to Next Invoice"
        '
        'mnuSchByDetail
        '
        Me.mnuSchByDetail.Name = "mnuSchByDetail"
        Me.mnuSchByDetail.Size = New System.Drawing.Size(87, 20)
        Me.mnuSchByDetail.Text = "&Search Detail"
        Me.mnuSchByDetail.ToolTipText = "Search by Invoice Detail"
        '
        'mnuView
        '
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuViewInvoiceHeader, Me.mnuViewDetail, Me.ToolStripSeparator3, Me.mnuViewCustomerInformation})
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Size = New System.Drawing.Size(44, 20)
        Me.mnuView.Text = "&View"
        Me.mnuView.ToolTipText = "View Invoice and related links"
        '
        'mnuViewInvoiceHeader
        '
        Me.mnuViewInvoiceHeader.Name = "mnuViewInvoiceHeader"
        Me.mnuViewInvoiceHeader.Size = New System.Drawing.Size(192, 22)
        Me.mnuViewInvoiceHeader.Text = "Invoice &Header"
        Me.mnuViewInvoiceHeader.ToolTipText = "View Invoice Header"
        '
        'mnuViewDetail
        '
        Me.mnuViewDetail.Name = "mnuViewDetail"
        Me.mnuViewDetail.Size = New System.Drawing.Size(192, 22)
        Me.mnuViewDetail.Text = "&Invoice Detail"
        Me.mnuViewDetail.ToolTipText = "View Invoice Detail"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(189, 6)
        '
        'mnuViewCustomerInformation
        '
        Me.mnuViewCustomerInformation.Name = "mnuViewCustomerInformation"
        Me.mnuViewCustomerInformation.Size = New System.Drawing.Size(192, 22)
        Me.mnuViewCustomerInformation.Text = "&Customer Information"
        Me.mnuViewCustomerInformation.ToolTipText = "View Customer Profile"
        '
        'mnuPrint
        '
        Me.mnuPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrintInvoice, Me.ToolStripSeparator12, Me.mnuPrintEnvelope})
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(44, 20)
        Me.mnuPrint.Text = "P&rint"
        Me.mnuPrint.ToolTipText = "Print Invoice / Envelopes"
        '
        'mnuPrintInvoice
        '
        Me.mnuPrintInvoice.Name = "mnuPrintInvoice"
        Me.mnuPrintInvoice.Size = New System.Drawing.Size(184, 22)
        Me.mnuPrintInvoice.Text = "&Invoice"
        Me.mnuPrintInvoice.ToolTipText = "Print Invoice Displayed"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(181, 6)
        '
        'mnuPrintEnvelope
        '
        Me.mnuPrintEnvelope.Name = "mnuPrintEnvelope"
        Me.mnuPrintEnvelope.Size = New System.Drawing.Size(184, 22)
        Me.mnuPrintEnvelope.Text = "&Address on Envelope"
        Me.mnuPrintEnvelope.ToolTipText = "Print Customer address displayed  on Envelope"
        '
        'mnuPost
        '
        Me.mnuPost.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPostInvoice, Me.ToolStripSeparator1, Me.mnuPostReOpen})
        Me.mnuPost.Name = "mnuPost"
        Me.mnuPost.Size = New System.Drawing.Size(42, 20)
        Me.mnuPost.Text = "P&ost"
        Me.mnuPost.ToolTipText = "Post / re-open Invoice"
        '
        'mnuPostInvoice
        '
        Me.mnuPostInvoice.Name = "mnuPostInvoice"
        Me.mnuPostInvoice.Size = New System.Drawing.Size(248, 22)
        Me.mnuPostInvoice.Text = "Post/Close &Displayed Invoice"
        Me.mnuPostInvoice.ToolTipText = "Close (Post) Invoice so no additions or changes will be allowed"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(245, 6)
        '
        'mnuPostReOpen
        '
        Me.mnuPostReOpen.Name = "mnuPostReOpen"
        Me.mnuPostReOpen.Size = New System.Drawing.Size(248, 22)
        Me.mnuPostReOpen.Text = "&Re-Open Posted / Closed Invoice"
        Me.mnuPostReOpen.ToolTipText = "Re-Open Invoice to modify/ change invoice data"
        '
        'mnuStatus
        '
        Me.mnuStatus.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStatusVoid, Me.ToolStripSeparator5, Me.mnuStatusBD})
        Me.mnuStatus.Name = "mnuStatus"
        Me.mnuStatus.Size = New System.Drawing.Size(51, 20)
        Me.mnuStatus.Text = "St&atus"
        '
        'mnuStatusVoid
        '
        Me.mnuStatusVoid.Name = "mnuStatusVoid"
        Me.mnuStatusVoid.Size = New System.Drawing.Size(309, 22)
        Me.mnuStatusVoid.Text = "&VOID Invoice Displayed"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(306, 6)
        '
        'mnuStatusBD
        '
        Me.mnuStatusBD.Name = "mnuStatusBD"
        Me.mnuStatusBD.Size = New System.Drawing.Size(309, 22)
        Me.mnuStatusBD.Text = "&Mark/Remove Invoice Displayed as Bad Debt"
        '
        'mnuInvPayment
        '
        Me.mnuInvPayment.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPaymentPayInvoice, Me.ToolStripSeparator4, Me.mnuPaymentAllTransactions, Me.ToolStripSeparator8, Me.mnuPaymentCustomerTotalOutstanding})
        Me.mnuInvPayment.Name = "mnuInvPayment"
        Me.mnuInvPayment.Size = New System.Drawing.Size(66, 20)
        Me.mnuInvPayment.Text = "Pa&yment"
        Me.mnuInvPayment.ToolTipText = "Payment (Receipts) on Invoice Displayed"
        '
        'mnuPaymentPayInvoice
        '
        Me.mnuPaymentPayInvoice.Name = "mnuPaymentPayInvoice"
        Me.mnuPaymentPayInvoice.Size = New System.Drawing.Size(328, 22)
        Me.mnuPaymentPayInvoice.Text = "Pay &Displayed Invoice"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(325, 6)
        '
        'mnuPaymentAllTransactions
        '
        Me.mnuPaymentAllTransactions.Name = "mnuPaymentAllTransactions"
        Me.mnuPaymentAllTransactions.Size = New System.Drawing.Size(328, 22)
        Me.mnuPaymentAllTransactions.Text = "Display All &Transactions on Invoice"
        Me.mnuPaymentAllTransactions.ToolTipText = "Display Invoice Postings and paymnets received transactions"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(325, 6)
        '
        'mnuPaymentCustomerTotalOutstanding
        '
        Me.mnuPaymentCustomerTotalOutstanding.Name = "mnuPaymentCustomerTotalOutstanding"
        Me.mnuPaymentCustomerTotalOutstanding.Size = New System.Drawing.Size(328, 22)
        Me.mnuPaymentCustomerTotalOutstanding.Text = "Display Total O&utstanding Balance for Customer"
        Me.mnuPaymentCustomerTotalOutstanding.ToolTipText = "Display outstanding Balance on all invoices for Customer - On-Account Customers o" & _
    "nly"
        '
        'mnuInvoiceExit
        '
        Me.mnuInvoiceExit.Name = "mnuInvoiceExit"
        Me.mnuInvoiceExit.Size = New System.Drawing.Size(37, 20)
        Me.mnuInvoiceExit.Text = "E&xit"
        Me.mnuInvoiceExit.ToolTipText = "Cloase and Exit Invoice Screen"
        '
        'ToolStrip
        '
        Me.ToolStrip.BackColor = System.Drawing.Color.CornflowerBlue
        Me.CNetHelpProvider.SetHelpKeyword(Me.ToolStrip, "GenInv_Form_FrmInv.htm#FrmInv_ToolStrip")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ToolStrip, System.Windows.Forms.HelpNavigator.Topic)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSFind, Me.TSFindQS, Me.TSFindDetail, Me.TSNew, Me.TSEDIT, Me.TSPrevious, Me.TSNext, Me.TSClose, Me.TSPrint, Me.TSExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolStrip"
        Me.CNetHelpProvider.SetShowHelp(Me.ToolStrip, True)
        Me.ToolStrip.Size = New System.Drawing.Size(944, 27)
        Me.ToolStrip.TabIndex = 252
        '
        'TSFind
        '
        Me.TSFind.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSFind.Image = CType(resources.GetObject("TSFind.Image"), System.Drawing.Image)
        Me.TSFind.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSFind.Name = "TSFind"
        Me.TSFind.Size = New System.Drawing.Size(24, 24)
        Me.TSFind.Text = "Find"
        Me.TSFind.ToolTipText = "Search Invoice"
        '
        'TSFindQS
        '
        Me.TSFindQS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSFindQS.Image = CType(resources.GetObject("TSFindQS.Image"), System.Drawing.Image)
        Me.TSFindQS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSFindQS.Name = "TSFindQS"
        Me.TSFindQS.Size = New System.Drawing.Size(24, 24)
        Me.TSFindQS.Text = "Quick Search"
        Me.TSFindQS.ToolTipText = "Quick Invoice Search by Invoice Number or Job Number"
        '
        'TSFindDetail
        '
        Me.TSFindDetail.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSFindDetail.Image = CType(resources.GetObject("TSFindDetail.Image"), System.Drawing.Image)
        Me.TSFindDetail.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSFindDetail.Name = "TSFindDetail"
        Me.TSFindDetail.Size = New System.Drawing.Size(24, 24)
        Me.TSFindDetail.Text = "Search Detail"
        Me.TSFindDetail.ToolTipText = "Search Detail"
        '
        'TSNew
        '
        Me.TSNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSNew.Image = CType(resources.GetObject("TSNew.Image"), System.Drawing.Image)
        Me.TSNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSNew.Name = "TSNew"
        Me.TSNew.Size = New System.Drawing.Size(24, 24)
        Me.TSNew.Text = "New"
        Me.TSNew.ToolTipText = "New Invoice"
        '
        'TSEDIT
        '
        Me.TSEDIT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSEDIT.Image = CType(resources.GetObject("TSEDIT.Image"), System.Drawing.Image)
        Me.TSEDIT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSEDIT.Name = "TSEDIT"
        Me.TSEDIT.Size = New System.Drawing.Size(24, 24)
        Me.TSEDIT.Text = "Edit"
        Me.TSEDIT.ToolTipText = "Edit Invoice Detail"
        '
        'TSPrevious
        '
        Me.TSPrevious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSPrevious.Image = CType(resources.GetObject("TSPrevious.Image"), System.Drawing.Image)
        Me.TSPrevious.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSPrevious.Name = "TSPrevious"
        Me.TSPrevious.Size = New System.Drawing.Size(24, 24)
        Me.TSPrevious.Text = "Previous"
        Me.TSPrevious.ToolTipText = "Move to Previous Invoice"
        '
        'TSNext
        '
        Me.TSNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSNext.Image = CType(resources.GetObject("TSNext.Image"), System.Drawing.Image)
        Me.TSNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSNext.Name = "TSNext"
        Me.TSNext.Size = New System.Drawing.Size(24, 24)
        Me.TSNext.Text = "Next"
        Me.TSNext.ToolTipText = "Move to Next Invoice"
        '
        'TSClose
        '
        Me.TSClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSClose.Image = CType(resources.GetObject("TSClose.Image"), System.Drawing.Image)
        Me.TSClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSClose.Name = "TSClose"
        Me.TSClose.Size = New System.Drawing.Size(24, 24)
        Me.TSClose.Text = "Post"
        Me.TSClose.ToolTipText = "Close and Post Invoice"
        '
        'TSPrint
        '
        Me.TSPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSPrint.Image = CType(resources.GetObject("TSPrint.Image"), System.Drawing.Image)
        Me.TSPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSPrint.Name = "TSPrint"
        Me.TSPrint.Size = New System.Drawing.Size(24, 24)
        Me.TSPrint.Text = "Print"
        Me.TSPrint.ToolTipText = "Print Invoice"
        '
        'TSExit
        '
        Me.TSExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSExit.Image = CType(resources.GetObject("TSExit.Image"), System.Drawing.Image)
        Me.TSExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSExit.Name = "TSExit"
        Me.TSExit.Size = New System.Drawing.Size(24, 24)
        Me.TSExit.Text = "Exit"
        Me.TSExit.ToolTipText = "Close and Exit Invoice Screen"
        '
        'llEMail
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.llEMail, "GenInv_Form_FrmInv.htm#FrmInv_llEMail")
        Me.CNetHelpProvider.SetHelpNavigator(Me.llEMail, System.Windows.Forms.HelpNavigator.Topic)
        Me.llEMail.Location = New System.Drawing.Point(400, 561)
        Me.llEMail.Name = "llEMail"
        Me.CNetHelpProvider.SetShowHelp(Me.llEMail, True)
        Me.llEMail.Size = New System.Drawing.Size(368, 18)
        Me.llEMail.TabIndex = 281
        Me.llEMail.TabStop = True
        Me.llEMail.Text = "E-Mail"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.SkyBlue
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label8.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label8, "GenInv_Form_FrmInv.htm#FrmInv_Label8")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label8, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label8.Location = New System.Drawing.Point(381, 102)
        Me.Label8.Name = "Label8"
        Me.CNetHelpProvider.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(161, 25)
        Me.Label8.TabIndex = 284
        Me.Label8.Text = "Bill To"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox3, "GenInv_Form_FrmInv.htm#FrmInv_GroupBox3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox3, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 290)
        Me.GroupBox3.Name = "GroupBox3"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox3, True)
        Me.GroupBox3.Size = New System.Drawing.Size(945, 2)
        Me.GroupBox3.TabIndex = 285
        Me.GroupBox3.TabStop = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.SkyBlue
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label11.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label11, "GenInv_Form_FrmInv.htm#FrmInv_Label11")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label11, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label11.Location = New System.Drawing.Point(335, 307)
        Me.Label11.Name = "Label11"
        Me.CNetHelpProvider.SetShowHelp(Me.Label11, True)
        Me.Label11.Size = New System.Drawing.Size(246, 25)
        Me.Label11.TabIndex = 286
        Me.Label11.Text = "Ship To / Job Location"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSAddr2
        '
        Me.lblSAddr2.BackColor = System.Drawing.Color.White
        Me.lblSAddr2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSAddr2.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblSAddr2, "GenInv_Form_FrmInv.htm#FrmInv_lblSAddr2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblSAddr2, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSAddr2.Location = New System.Drawing.Point(179, 391)
        Me.lblSAddr2.Name = "lblSAddr2"
        Me.CNetHelpProvider.SetShowHelp(Me.lblSAddr2, True)
        Me.lblSAddr2.Size = New System.Drawing.Size(402, 18)
        Me.lblSAddr2.TabIndex = 302
        Me.lblSAddr2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSAddr1
        '
        Me.lblSAddr1.BackColor = System.Drawing.Color.White
        Me.lblSAddr1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSAddr1.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblSAddr1, "GenInv_Form_FrmInv.htm#FrmInv_lblSAddr1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblSAddr1, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSAddr1.Location = New System.Drawing.Point(179, 367)
        Me.lblSAddr1.Name = "lblSAddr1"
        Me.CNetHelpProvider.SetShowHelp(Me.lblSAddr1, True)
        Me.lblSAddr1.Size = New System.Drawing.Size(402, 18)
        Me.lblSAddr1.TabIndex = 301
        Me.lblSAddr1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSName
        '
        Me.lblSName.BackColor = System.Drawing.Color.White
        Me.lblSName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSName.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblSName, "GenInv_Form_FrmInv.htm#FrmInv_lblSName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblSName, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSName.Location = New System.Drawing.Point(179, 342)
        Me.lblSName.Name = "lblSName"
        Me.CNetHelpProvider.SetShowHelp(Me.lblSName, True)
        Me.lblSName.Size = New System.Drawing.Size(466, 18)
        Me.lblSName.TabIndex = 300
        Me.lblSName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSCountry
        '
        Me.lblSCountry.BackColor = System.Drawing.Color.White
        Me.lblSCountry.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSCountry.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblSCountry, "GenInv_Form_FrmInv.htm#FrmInv_lblSCountry")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblSCountry, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSCountry.Location = New System.Drawing.Point(708, 416)
        Me.lblSCountry.Name = "lblSCountry"
        Me.CNetHelpProvider.SetShowHelp(Me.lblSCountry, True)
        Me.lblSCountry.Size = New System.Drawing.Size(233, 18)
        Me.lblSCountry.TabIndex = 307
        Me.lblSCountry.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSAtten
        '
        Me.lblSAtten.BackColor = System.Drawing.Color.White
        Me.lblSAtten.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSAtten.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblSAtten, "GenInv_Form_FrmInv.htm#FrmInv_lblSAtten")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblSAtten, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSAtten.Location = New System.Drawing.Point(443, 440)
        Me.lblSAtten.Name = "lblSAtten"
        Me.CNetHelpProvider.SetShowHelp(Me.lblSAtten, True)
        Me.lblSAtten.Size = New System.Drawing.Size(321, 18)
        Me.lblSAtten.TabIndex = 299
        Me.lblSAtten.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSPostalCode
        '
        Me.lblSPostalCode.BackColor = System.Drawing.Color.White
        Me.lblSPostalCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSPostalCode.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblSPostalCode, "GenInv_Form_FrmInv.htm#FrmInv_lblSPostalCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblSPostalCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSPostalCode.Location = New System.Drawing.Point(708, 391)
        Me.lblSPostalCode.Name = "lblSPostalCode"
        Me.CNetHelpProvider.SetShowHelp(Me.lblSPostalCode, True)
        Me.lblSPostalCode.Size = New System.Drawing.Size(144, 18)
        Me.lblSPostalCode.TabIndex = 306
        Me.lblSPostalCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label26, "GenInv_Form_FrmInv.htm#FrmInv_Label26")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label26, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label26.Location = New System.Drawing.Point(338, 440)
        Me.Label26.Name = "Label26"
        Me.CNetHelpProvider.SetShowHelp(Me.Label26, True)
        Me.Label26.Size = New System.Drawing.Size(104, 18)
        Me.Label26.TabIndex = 296
        Me.Label26.Text = "Ship To Contact:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label27, "GenInv_Form_FrmInv.htm#FrmInv_Label27")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label27, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label27.Location = New System.Drawing.Point(10, 391)
        Me.Label27.Name = "Label27"
        Me.CNetHelpProvider.SetShowHelp(Me.Label27, True)
        Me.Label27.Size = New System.Drawing.Size(168, 18)
        Me.Label27.TabIndex = 291
        Me.Label27.Text = "Address Line 2:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSProvince
        '
        Me.lblSProvince.BackColor = System.Drawing.Color.White
        Me.lblSProvince.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSProvince.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblSProvince, "GenInv_Form_FrmInv.htm#FrmInv_lblSProvince")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblSProvince, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSProvince.Location = New System.Drawing.Point(179, 440)
        Me.lblSProvince.Name = "lblSProvince"
        Me.CNetHelpProvider.SetShowHelp(Me.lblSProvince, True)
        Me.lblSProvince.Size = New System.Drawing.Size(49, 18)
        Me.lblSProvince.TabIndex = 304
        Me.lblSProvince.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label29, "GenInv_Form_FrmInv.htm#FrmInv_Label29")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label29, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label29.Location = New System.Drawing.Point(10, 367)
        Me.Label29.Name = "Label29"
        Me.CNetHelpProvider.SetShowHelp(Me.Label29, True)
        Me.Label29.Size = New System.Drawing.Size(168, 18)
        Me.Label29.TabIndex = 290
        Me.Label29.Text = "Address Line 1:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label30, "GenInv_Form_FrmInv.htm#FrmInv_Label30")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label30, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label30.Location = New System.Drawing.Point(10, 342)
        Me.Label30.Name = "Label30"
        Me.CNetHelpProvider.SetShowHelp(Me.Label30, True)
        Me.Label30.Size = New System.Drawing.Size(168, 18)
        Me.Label30.TabIndex = 289
        Me.Label30.Text = "Customer Name:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSCity
        '
        Me.lblSCity.BackColor = System.Drawing.Color.White
        Me.lblSCity.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSCity.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblSCity, "GenInv_Form_FrmInv.htm#FrmInv_lblSCity")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblSCity, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSCity.Location = New System.Drawing.Point(179, 416)
        Me.lblSCity.Name = "lblSCity"
        Me.CNetHelpProvider.SetShowHelp(Me.lblSCity, True)
        Me.lblSCity.Size = New System.Drawing.Size(249, 18)
        Me.lblSCity.TabIndex = 303
        Me.lblSCity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label34, "GenInv_Form_FrmInv.htm#FrmInv_Label34")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label34, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label34.Location = New System.Drawing.Point(10, 416)
        Me.Label34.Name = "Label34"
        Me.CNetHelpProvider.SetShowHelp(Me.Label34, True)
        Me.Label34.Size = New System.Drawing.Size(168, 18)
        Me.Label34.TabIndex = 292
        Me.Label34.Text = "City:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label36, "GenInv_Form_FrmInv.htm#FrmInv_Label36")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label36, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label36.Location = New System.Drawing.Point(10, 440)
        Me.Label36.Name = "Label36"
        Me.CNetHelpProvider.SetShowHelp(Me.Label36, True)
        Me.Label36.Size = New System.Drawing.Size(168, 18)
        Me.Label36.TabIndex = 293
        Me.Label36.Text = "Province / State:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label37, "GenInv_Form_FrmInv.htm#FrmInv_Label37")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label37, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label37.Location = New System.Drawing.Point(568, 416)
        Me.Label37.Name = "Label37"
        Me.CNetHelpProvider.SetShowHelp(Me.Label37, True)
        Me.Label37.Size = New System.Drawing.Size(139, 18)
        Me.Label37.TabIndex = 297
        Me.Label37.Text = "Country:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label38, "GenInv_Form_FrmInv.htm#FrmInv_Label38")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label38, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label38.Location = New System.Drawing.Point(589, 391)
        Me.Label38.Name = "Label38"
        Me.CNetHelpProvider.SetShowHelp(Me.Label38, True)
        Me.Label38.Size = New System.Drawing.Size(118, 18)
        Me.Label38.TabIndex = 287
        Me.Label38.Text = "Postal /Zip Code:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox4, "GenInv_Form_FrmInv.htm#FrmInv_GroupBox4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox4, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox4.Location = New System.Drawing.Point(0, 472)
        Me.GroupBox4.Name = "GroupBox4"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox4, True)
        Me.GroupBox4.Size = New System.Drawing.Size(945, 2)
        Me.GroupBox4.TabIndex = 308
        Me.GroupBox4.TabStop = False
        '
        'lblPONum
        '
        Me.lblPONum.BackColor = System.Drawing.Color.White
        Me.lblPONum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPONum.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPONum, "GenInv_Form_FrmInv.htm#FrmInv_lblPONum")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPONum, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPONum.Location = New System.Drawing.Point(179, 561)
        Me.lblPONum.Name = "lblPONum"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPONum, True)
        Me.lblPONum.Size = New System.Drawing.Size(144, 18)
        Me.lblPONum.TabIndex = 310
        Me.lblPONum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label18, "GenInv_Form_FrmInv.htm#FrmInv_Label18")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label18, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label18.Location = New System.Drawing.Point(60, 561)
        Me.Label18.Name = "Label18"
        Me.CNetHelpProvider.SetShowHelp(Me.Label18, True)
        Me.Label18.Size = New System.Drawing.Size(118, 18)
        Me.Label18.TabIndex = 309
        Me.Label18.Text = "P.O. Number:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInvTotal
        '
        Me.lblInvTotal.BackColor = System.Drawing.Color.White
        Me.lblInvTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInvTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvTotal.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblInvTotal, "GenInv_Form_FrmInv.htm#FrmInv_lblInvTotal")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblInvTotal, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInvTotal.Location = New System.Drawing.Point(227, 603)
        Me.lblInvTotal.Name = "lblInvTotal"
        Me.CNetHelpProvider.SetShowHelp(Me.lblInvTotal, True)
        Me.lblInvTotal.Size = New System.Drawing.Size(135, 18)
        Me.lblInvTotal.TabIndex = 312
        Me.lblInvTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label19, "GenInv_Form_FrmInv.htm#FrmInv_Label19")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label19, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label19.Location = New System.Drawing.Point(58, 603)
        Me.Label19.Name = "Label19"
        Me.CNetHelpProvider.SetShowHelp(Me.Label19, True)
        Me.Label19.Size = New System.Drawing.Size(168, 18)
        Me.Label19.TabIndex = 311
        Me.Label19.Text = "Invoice Amount:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPstAmount
        '
        Me.lblPstAmount.BackColor = System.Drawing.Color.White
        Me.lblPstAmount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPstAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPstAmount.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPstAmount, "GenInv_Form_FrmInv.htm#FrmInv_lblPstAmount")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPstAmount, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPstAmount.Location = New System.Drawing.Point(227, 649)
        Me.lblPstAmount.Name = "lblPstAmount"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPstAmount, True)
        Me.lblPstAmount.Size = New System.Drawing.Size(135, 18)
        Me.lblPstAmount.TabIndex = 314
        Me.lblPstAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPstText
        '
        Me.lblPstText.BackColor = System.Drawing.Color.Transparent
        Me.lblPstText.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPstText, "GenInv_Form_FrmInv.htm#FrmInv_lblPstText")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPstText, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPstText.Location = New System.Drawing.Point(13, 649)
        Me.lblPstText.Name = "lblPstText"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPstText, True)
        Me.lblPstText.Size = New System.Drawing.Size(213, 18)
        Me.lblPstText.TabIndex = 313
        Me.lblPstText.Text = "PST:"
        Me.lblPstText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHandShip
        '
        Me.lblHandShip.BackColor = System.Drawing.Color.White
        Me.lblHandShip.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHandShip.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHandShip.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblHandShip, "GenInv_Form_FrmInv.htm#FrmInv_lblHandShip")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblHandShip, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblHandShip.Location = New System.Drawing.Point(650, 603)
        Me.lblHandShip.Name = "lblHandShip"
        Me.CNetHelpProvider.SetShowHelp(Me.lblHandShip, True)
        Me.lblHandShip.Size = New System.Drawing.Size(135, 18)
        Me.lblHandShip.TabIndex = 316
        Me.lblHandShip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label17, "GenInv_Form_FrmInv.htm#FrmInv_Label17")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label17, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label17.Location = New System.Drawing.Point(509, 603)
        Me.Label17.Name = "Label17"
        Me.CNetHelpProvider.SetShowHelp(Me.Label17, True)
        Me.Label17.Size = New System.Drawing.Size(140, 18)
        Me.Label17.TabIndex = 315
        Me.Label17.Text = "Shipping/Handling:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVoid
        '
        Me.lblVoid.BackColor = System.Drawing.Color.SkyBlue
        Me.lblVoid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVoid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVoid.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblVoid, "GenInv_Form_FrmInv.htm#FrmInv_lblVoid")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblVoid, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblVoid.Location = New System.Drawing.Point(108, 106)
        Me.lblVoid.Name = "lblVoid"
        Me.CNetHelpProvider.SetShowHelp(Me.lblVoid, True)
        Me.lblVoid.Size = New System.Drawing.Size(145, 20)
        Me.lblVoid.TabIndex = 317
        Me.lblVoid.Text = "VOID"
        Me.lblVoid.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblVoid.Visible = False
        '
        'lblBadDebt
        '
        Me.lblBadDebt.BackColor = System.Drawing.Color.SkyBlue
        Me.lblBadDebt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBadDebt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBadDebt.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblBadDebt, "GenInv_Form_FrmInv.htm#FrmInv_lblBadDebt")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblBadDebt, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblBadDebt.Location = New System.Drawing.Point(708, 342)
        Me.lblBadDebt.Name = "lblBadDebt"
        Me.CNetHelpProvider.SetShowHelp(Me.lblBadDebt, True)
        Me.lblBadDebt.Size = New System.Drawing.Size(145, 20)
        Me.lblBadDebt.TabIndex = 318
        Me.lblBadDebt.Text = "BAD DEBT"
        Me.lblBadDebt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblBadDebt.Visible = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "JALDANIX_System.chm"
        '
        'lblPaid
        '
        Me.lblPaid.BackColor = System.Drawing.Color.SkyBlue
        Me.lblPaid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaid.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPaid, "GenInv_Form_FrmInv.htm#FrmInv_lblPaid")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPaid, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPaid.Location = New System.Drawing.Point(813, 654)
        Me.lblPaid.Name = "lblPaid"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPaid, True)
        Me.lblPaid.Size = New System.Drawing.Size(96, 20)
        Me.lblPaid.TabIndex = 319
        Me.lblPaid.Text = "PAID"
        Me.lblPaid.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'FrmInv
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(944, 689)
        Me.Controls.Add(Me.lblPaid)
        Me.Controls.Add(Me.lblBadDebt)
        Me.Controls.Add(Me.lblVoid)
        Me.Controls.Add(Me.lblHandShip)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.lblPstAmount)
        Me.Controls.Add(Me.lblPstText)
        Me.Controls.Add(Me.lblInvTotal)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.lblPONum)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.lblSAddr2)
        Me.Controls.Add(Me.lblSAddr1)
        Me.Controls.Add(Me.lblSName)
        Me.Controls.Add(Me.lblSCountry)
        Me.Controls.Add(Me.lblSAtten)
        Me.Controls.Add(Me.lblSPostalCode)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.lblSProvince)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.lblSCity)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.llEMail)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MnuInv)
        Me.Controls.Add(Me.lblBAddr2)
        Me.Controls.Add(Me.lblFax)
        Me.Controls.Add(Me.lblBAddr1)
        Me.Controls.Add(Me.lblBName)
        Me.Controls.Add(Me.lblBCountry)
        Me.Controls.Add(Me.lblbAtten)
        Me.Controls.Add(Me.lblCust_ID)
        Me.Controls.Add(Me.lblPosted)
        Me.Controls.Add(Me.lblBPostalCode)
        Me.Controls.Add(Me.lblDueDate)
        Me.Controls.Add(Me.lblInvoice)
        Me.Controls.Add(Me.lblRemarks)
        Me.Controls.Add(Me.lblInvDate)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblOutStand)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblBProvince)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LblSalesMan)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblBCity)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblGstAmount)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.lblGstText)
        Me.Controls.Add(Me.lblEmpCode)
        Me.Controls.Add(Me.lblFaxCap)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblPhoneCap)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label12)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "GenInv_Form_FrmInv.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FrmInv"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invoice"
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MnuInv.ResumeLayout(False)
        Me.MnuInv.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
