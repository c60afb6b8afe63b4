<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.MainMenu = New System.Windows.Forms.MenuStrip
        Me.GMFile = New System.Windows.Forms.ToolStripMenuItem
        Me.GMFileOpenExisting = New System.Windows.Forms.ToolStripMenuItem
        Me.GMFileCreateNew = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.GMFileReIndex = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.GMFileBackup = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator
        Me.GMFileExit = New System.Windows.Forms.ToolStripMenuItem
        Me.GMInvoice = New System.Windows.Forms.ToolStripMenuItem
        Me.GMCustomer = New System.Windows.Forms.ToolStripMenuItem
        Me.GMReceipts = New System.Windows.Forms.ToolStripMenuItem
        Me.GMReceiptsReceive = New System.Windows.Forms.ToolStripMenuItem
        Me.GMReceiptsReverse = New System.Windows.Forms.ToolStripMenuItem
        Me.GMPrintInvoices = New System.Windows.Forms.ToolStripMenuItem
        Me.GMTables = New System.Windows.Forms.ToolStripMenuItem
        Me.GMTablesCustomer = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.GMTablesInvDetType = New System.Windows.Forms.ToolStripMenuItem
        Me.GMTablePayType = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.GMTablesSalesperson = New System.Windows.Forms.ToolStripMenuItem
        Me.GMPayables = New System.Windows.Forms.ToolStripMenuItem
        Me.GMPayablesInvoices = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.GMPayablePayment = New System.Windows.Forms.ToolStripMenuItem
        Me.GMPayableReversePayment = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.GMPayablesVendor = New System.Windows.Forms.ToolStripMenuItem
        Me.GMPayableType = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.GMPayableReports = New System.Windows.Forms.ToolStripMenuItem
        Me.GMPayableReportsAging = New System.Windows.Forms.ToolStripMenuItem()
        Me.GMPayableReportsOutStandingDueDate = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.GMPayablesReportsPayablesList = New System.Windows.Forms.ToolStripMenuItem
        Me.GMPayableReportsPayableType = New System.Windows.Forms.ToolStripMenuItem
        Me.GMPayableReportsPayablePaidList = New System.Windows.Forms.ToolStripMenuItem()
        Me.GMReports = New System.Windows.Forms.ToolStripMenuItem
        Me.GMReportsStatement = New System.Windows.Forms.ToolStripMenuItem
        Me.GMReportsInvoiceDetailList = New System.Windows.Forms.ToolStripMenuItem
        Me.GMReportsInvoiceListClosed = New System.Windows.Forms.ToolStripMenuItem
        Me.GMReportsInvoiceListOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.GMReportsAgingList = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.GMReportsSalesDetailType = New System.Windows.Forms.ToolStripMenuItem
        Me.GMReportsSalesBadDebt = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.GMReportsARReceiptsSummary = New System.Windows.Forms.ToolStripMenuItem
        Me.GMReportsARReceiptsDetail = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.GMReportsSalesTaxList = New System.Windows.Forms.ToolStripMenuItem
        Me.GMReportsCustOutstandingList = New System.Windows.Forms.ToolStripMenuItem
        Me.GMReportsCustOutstandingInvoiceList = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.GMReportsSalesBySalesPerson = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator
        Me.GMReportsTable = New System.Windows.Forms.ToolStripMenuItem
        Me.GMReportsTableCustomer = New System.Windows.Forms.ToolStripMenuItem
        Me.GMReportsTableXMasCustomer = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.GMReportsTableVendor = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.GMReportsTableMisc = New System.Windows.Forms.ToolStripMenuItem()
        Me.GMReportsTableMiscLetterhead = New System.Windows.Forms.ToolStripMenuItem()
        Me.GMReportsTableMiscFaxCover = New System.Windows.Forms.ToolStripMenuItem()
        Me.GMGlobal = New System.Windows.Forms.ToolStripMenuItem
        Me.GMGlobalChangeCustCode = New System.Windows.Forms.ToolStripMenuItem
        Me.GMGlobalVendorCode = New System.Windows.Forms.ToolStripMenuItem
        Me.GMGlobalSalesManId = New System.Windows.Forms.ToolStripMenuItem
        Me.GMSystem = New System.Windows.Forms.ToolStripMenuItem
        Me.GMSystemUserMaint = New System.Windows.Forms.ToolStripMenuItem
        Me.GMSystemChangPassword = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.GMSystemCompanyDefaults = New System.Windows.Forms.ToolStripMenuItem
        Me.GMSystemSalesTax = New System.Windows.Forms.ToolStripMenuItem
        Me.GMSystemLogo = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.GMSystemGridSet = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.GMSystemLicense = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.GMSystemAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.GMSystemUpGrade = New System.Windows.Forms.ToolStripMenuItem
        Me.GMHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.StatBar = New System.Windows.Forms.StatusBar
        Me.StatBarPan1 = New System.Windows.Forms.StatusBarPanel
        Me.StatBarPan2 = New System.Windows.Forms.StatusBarPanel
        Me.StatBarPan3 = New System.Windows.Forms.StatusBarPanel
        Me.TSMenu = New System.Windows.Forms.ToolStrip
        Me.TSMenuInvoice = New System.Windows.Forms.ToolStripButton
        Me.TSMenuCustomer = New System.Windows.Forms.ToolStripButton
        Me.TSMenuReceipts = New System.Windows.Forms.ToolStripButton
        Me.TSMenuPrInvoices = New System.Windows.Forms.ToolStripButton
        Me.TSMenuPayables = New System.Windows.Forms.ToolStripButton
        Me.TSMenuExit = New System.Windows.Forms.ToolStripButton
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.C1SizerL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.GMSystemEMailDef = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenu.SuspendLayout()
        CType(Me.StatBarPan1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatBarPan2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatBarPan3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TSMenu.SuspendLayout()
        CType(Me.C1SizerL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GMFile, Me.GMInvoice, Me.GMCustomer, Me.GMReceipts, Me.GMPrintInvoices, Me.GMTables, Me.GMPayables, Me.GMReports, Me.GMGlobal, Me.GMSystem, Me.GMHelp})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(1222, 24)
        Me.MainMenu.TabIndex = 0
        Me.MainMenu.Text = "MenuStrip1"
        '
        'GMFile
        '
        Me.GMFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GMFileOpenExisting, Me.GMFileCreateNew, Me.ToolStripSeparator1, Me.GMFileReIndex, Me.ToolStripSeparator2, Me.GMFileBackup, Me.ToolStripSeparator20, Me.GMFileExit})
        Me.GMFile.Name = "GMFile"
        Me.GMFile.Size = New System.Drawing.Size(37, 20)
        Me.GMFile.Text = "&File"
        '
        'GMFileOpenExisting
        '
        Me.GMFileOpenExisting.Name = "GMFileOpenExisting"
        Me.GMFileOpenExisting.Size = New System.Drawing.Size(265, 22)
        Me.GMFileOpenExisting.Text = "&Open an Existing Company Data File"
        Me.GMFileOpenExisting.ToolTipText = "Open a previously created Company data file"
        '
        'GMFileCreateNew
        '
        Me.GMFileCreateNew.Name = "GMFileCreateNew"
        Me.GMFileCreateNew.Size = New System.Drawing.Size(265, 22)
        Me.GMFileCreateNew.Text = "&Create a New Company Data File"
        Me.GMFileCreateNew.ToolTipText = "Create A new Company Data File"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(262, 6)
        '
        'GMFileReIndex
        '
        Me.GMFileReIndex.Name = "GMFileReIndex"
        Me.GMFileReIndex.Size = New System.Drawing.Size(265, 22)
        Me.GMFileReIndex.Text = "Compac&t Data File"
        Me.GMFileReIndex.ToolTipText = "Compact and clean Company Data File"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(262, 6)
        '
        'GMFileBackup
        '
        Me.GMFileBackup.Name = "GMFileBackup"
        Me.GMFileBackup.Size = New System.Drawing.Size(265, 22)
        Me.GMFileBackup.Text = "&Backup Data File"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(262, 6)
        '
        'GMFileExit
        '
        Me.GMFileExit.Name = "GMFileExit"
        Me.GMFileExit.Size = New System.Drawing.Size(265, 22)
        Me.GMFileExit.Text = "&Exit"
        Me.GMFileExit.ToolTipText = "Close and Exit GenInv System"
        '
        'GMInvoice
        '
        Me.GMInvoice.Name = "GMInvoice"
        Me.GMInvoice.Size = New System.Drawing.Size(57, 20)
        Me.GMInvoice.Text = "&Invoice"
        Me.GMInvoice.ToolTipText = "Invoice Screen"
        '
        'GMCustomer
        '
        Me.GMCustomer.Name = "GMCustomer"
        Me.GMCustomer.Size = New System.Drawing.Size(71, 20)
        Me.GMCustomer.Text = "&Customer"
        Me.GMCustomer.ToolTipText = "Customer Profile "
        '
        'GMReceipts
        '
        Me.GMReceipts.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GMReceiptsReceive, Me.GMReceiptsReverse})
        Me.GMReceipts.Name = "GMReceipts"
        Me.GMReceipts.Size = New System.Drawing.Size(63, 20)
        Me.GMReceipts.Text = "&Receipts"
        Me.GMReceipts.ToolTipText = "Invoice Receipts (Payments)"
        '
        'GMReceiptsReceive
        '
        Me.GMReceiptsReceive.Name = "GMReceiptsReceive"
        Me.GMReceiptsReceive.Size = New System.Drawing.Size(315, 22)
        Me.GMReceiptsReceive.Text = "&Invoice Receipts (Payments)"
        Me.GMReceiptsReceive.ToolTipText = "Receive Payment on outstanding invoices by customer"
        '
        'GMReceiptsReverse
        '
        Me.GMReceiptsReverse.Name = "GMReceiptsReverse"
        Me.GMReceiptsReverse.Size = New System.Drawing.Size(315, 22)
        Me.GMReceiptsReverse.Text = "Re&verse Payment Received (Reverse Payment)"
        Me.GMReceiptsReverse.ToolTipText = "Reverse a Payment (Receipt)"
        '
        'GMPrintInvoices
        '
        Me.GMPrintInvoices.Name = "GMPrintInvoices"
        Me.GMPrintInvoices.Size = New System.Drawing.Size(90, 20)
        Me.GMPrintInvoices.Text = "&Print Invoices"
        Me.GMPrintInvoices.ToolTipText = "Print invoices"
        '
        'GMTables
        '
        Me.GMTables.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GMTablesCustomer, Me.ToolStripSeparator16, Me.GMTablesInvDetType, Me.GMTablePayType, Me.ToolStripSeparator3, Me.GMTablesSalesperson})
        Me.GMTables.Name = "GMTables"
        Me.GMTables.Size = New System.Drawing.Size(52, 20)
        Me.GMTables.Text = "&Tables"
        Me.GMTables.ToolTipText = "System tables - predefined items"
        '
        'GMTablesCustomer
        '
        Me.GMTablesCustomer.Name = "GMTablesCustomer"
        Me.GMTablesCustomer.Size = New System.Drawing.Size(173, 22)
        Me.GMTablesCustomer.Text = "&Customer"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(170, 6)
        '
        'GMTablesInvDetType
        '
        Me.GMTablesInvDetType.Name = "GMTablesInvDetType"
        Me.GMTablesInvDetType.Size = New System.Drawing.Size(173, 22)
        Me.GMTablesInvDetType.Text = "Invoice &Detail Type"
        Me.GMTablesInvDetType.ToolTipText = "Define and maintain Invoice Detail Types"
        '
        'GMTablePayType
        '
        Me.GMTablePayType.Name = "GMTablePayType"
        Me.GMTablePayType.Size = New System.Drawing.Size(173, 22)
        Me.GMTablePayType.Text = "&Payment Type"
        Me.GMTablePayType.ToolTipText = "Payment Type list"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(170, 6)
        '
        'GMTablesSalesperson
        '
        Me.GMTablesSalesperson.Name = "GMTablesSalesperson"
        Me.GMTablesSalesperson.Size = New System.Drawing.Size(173, 22)
        Me.GMTablesSalesperson.Text = "&Employee"
        Me.GMTablesSalesperson.ToolTipText = "Salespersons list"
        '
        'GMPayables
        '
        Me.GMPayables.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GMPayablesInvoices, Me.ToolStripSeparator4, Me.GMPayablePayment, Me.GMPayableReversePayment, Me.ToolStripSeparator5, Me.GMPayablesVendor, Me.GMPayableType, Me.ToolStripSeparator6, Me.GMPayableReports})
        Me.GMPayables.Name = "GMPayables"
        Me.GMPayables.Size = New System.Drawing.Size(65, 20)
        Me.GMPayables.Text = "Pa&yables"
        Me.GMPayables.ToolTipText = "Payables"
        '
        'GMPayablesInvoices
        '
        Me.GMPayablesInvoices.Name = "GMPayablesInvoices"
        Me.GMPayablesInvoices.Size = New System.Drawing.Size(187, 22)
        Me.GMPayablesInvoices.Text = "Payables &Invoices"
        Me.GMPayablesInvoices.ToolTipText = "Enter / Edit Payable Invoices"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(184, 6)
        '
        'GMPayablePayment
        '
        Me.GMPayablePayment.Name = "GMPayablePayment"
        Me.GMPayablePayment.Size = New System.Drawing.Size(187, 22)
        Me.GMPayablePayment.Text = "Payable &Payment"
        Me.GMPayablePayment.ToolTipText = "Enter Payments on Payable Invoices"
        '
        'GMPayableReversePayment
        '
        Me.GMPayableReversePayment.Name = "GMPayableReversePayment"
        Me.GMPayableReversePayment.Size = New System.Drawing.Size(187, 22)
        Me.GMPayableReversePayment.Text = "&Reverse A/P Payment"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(184, 6)
        '
        'GMPayablesVendor
        '
        Me.GMPayablesVendor.Name = "GMPayablesVendor"
        Me.GMPayablesVendor.Size = New System.Drawing.Size(187, 22)
        Me.GMPayablesVendor.Text = "&Vendor Profile"
        Me.GMPayablesVendor.ToolTipText = "Maintain Vendor Information"
        '
        'GMPayableType
        '
        Me.GMPayableType.Name = "GMPayableType"
        Me.GMPayableType.Size = New System.Drawing.Size(187, 22)
        Me.GMPayableType.Text = "Payables &Type"
        Me.GMPayableType.ToolTipText = "Maintain Payables Type"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(184, 6)
        '
        'GMPayableReports
        '
        Me.GMPayableReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GMPayableReportsAging, Me.GMPayableReportsOutStandingDueDate, Me.ToolStripSeparator17, Me.GMPayablesReportsPayablesList, Me.GMPayableReportsPayableType, Me.GMPayableReportsPayablePaidList})
        Me.GMPayableReports.Name = "GMPayableReports"
        Me.GMPayableReports.Size = New System.Drawing.Size(187, 22)
        Me.GMPayableReports.Text = "Payable &Reports"
        Me.GMPayableReports.ToolTipText = "Payable Reports"
        '
        'GMPayableReportsAging
        '
        Me.GMPayableReportsAging.Name = "GMPayableReportsAging"
        Me.GMPayableReportsAging.Size = New System.Drawing.Size(300, 22)
        Me.GMPayableReportsAging.Text = "Payables &Aging List (Outstanding)"
        '
        'GMPayableReportsOutStandingDueDate
        '
        Me.GMPayableReportsOutStandingDueDate.Name = "GMPayableReportsOutStandingDueDate"
        Me.GMPayableReportsOutStandingDueDate.Size = New System.Drawing.Size(300, 22)
        Me.GMPayableReportsOutStandingDueDate.Text = "Print &Outstanding Payable List by Due Date"
        Me.GMPayableReportsOutStandingDueDate.ToolTipText = "Print outstanding Payables Invoices by Due Date"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(297, 6)
        '
        'GMPayablesReportsPayablesList
        '
        Me.GMPayablesReportsPayablesList.Name = "GMPayablesReportsPayablesList"
        Me.GMPayablesReportsPayablesList.Size = New System.Drawing.Size(300, 22)
        Me.GMPayablesReportsPayablesList.Text = "Print Payables List by Invoice &Date"
        '
        'GMPayableReportsPayableType
        '
        Me.GMPayableReportsPayableType.Name = "GMPayableReportsPayableType"
        Me.GMPayableReportsPayableType.Size = New System.Drawing.Size(300, 22)
        Me.GMPayableReportsPayableType.Text = "Print Payables List by Payable &Type"
        Me.GMPayableReportsPayableType.ToolTipText = "Print Payables list by Payable Type"
        '
        'GMPayableReportsPayablePaidList
        '
        Me.GMPayableReportsPayablePaidList.Name = "GMPayableReportsPayablePaidList"
        Me.GMPayableReportsPayablePaidList.Size = New System.Drawing.Size(300, 22)
        Me.GMPayableReportsPayablePaidList.Text = "Print Payables P&aid List by Date Paid"
        '
        'GMReports
        '
        Me.GMReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GMReportsStatement, Me.GMReportsInvoiceDetailList, Me.GMReportsInvoiceListClosed, Me.GMReportsInvoiceListOpen, Me.GMReportsAgingList, Me.ToolStripSeparator7, Me.GMReportsSalesDetailType, Me.GMReportsSalesBadDebt, Me.ToolStripSeparator8, Me.GMReportsARReceiptsSummary, Me.GMReportsARReceiptsDetail, Me.ToolStripSeparator9, Me.GMReportsSalesTaxList, Me.GMReportsCustOutstandingList, Me.GMReportsCustOutstandingInvoiceList, Me.ToolStripSeparator10, Me.GMReportsSalesBySalesPerson, Me.ToolStripSeparator19, Me.GMReportsTable, Me.ToolStripSeparator18, Me.GMReportsTableMisc})
        Me.GMReports.Name = "GMReports"
        Me.GMReports.Size = New System.Drawing.Size(59, 20)
        Me.GMReports.Text = "Rep&orts"
        Me.GMReports.ToolTipText = "System Reports"
        '
        'GMReportsStatement
        '
        Me.GMReportsStatement.Name = "GMReportsStatement"
        Me.GMReportsStatement.Size = New System.Drawing.Size(293, 22)
        Me.GMReportsStatement.Text = "&Print Statement"
        Me.GMReportsStatement.ToolTipText = "Print Statements"
        '
        'GMReportsInvoiceDetailList
        '
        Me.GMReportsInvoiceDetailList.Name = "GMReportsInvoiceDetailList"
        Me.GMReportsInvoiceDetailList.Size = New System.Drawing.Size(293, 22)
        Me.GMReportsInvoiceDetailList.Text = "Invoice Detail &List"
        '
        'GMReportsInvoiceListClosed
        '
        Me.GMReportsInvoiceListClosed.Name = "GMReportsInvoiceListClosed"
        Me.GMReportsInvoiceListClosed.Size = New System.Drawing.Size(293, 22)
        Me.GMReportsInvoiceListClosed.Text = "Print &Invoice List (Closed)"
        Me.GMReportsInvoiceListClosed.ToolTipText = "Print Invoice List by Invoice Date Range and or Customer"
        '
        'GMReportsInvoiceListOpen
        '
        Me.GMReportsInvoiceListOpen.Name = "GMReportsInvoiceListOpen"
        Me.GMReportsInvoiceListOpen.Size = New System.Drawing.Size(293, 22)
        Me.GMReportsInvoiceListOpen.Text = "Print Invoice List (&Open)"
        '
        'GMReportsAgingList
        '
        Me.GMReportsAgingList.Name = "GMReportsAgingList"
        Me.GMReportsAgingList.Size = New System.Drawing.Size(293, 22)
        Me.GMReportsAgingList.Text = "Print A/R Aging List"
        Me.GMReportsAgingList.ToolTipText = "Print A/R Aging list as of Invoice Date"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(290, 6)
        '
        'GMReportsSalesDetailType
        '
        Me.GMReportsSalesDetailType.Name = "GMReportsSalesDetailType"
        Me.GMReportsSalesDetailType.Size = New System.Drawing.Size(293, 22)
        Me.GMReportsSalesDetailType.Text = "Print Sales by Invoice &Detail Type"
        Me.GMReportsSalesDetailType.ToolTipText = "Print Sales by Invoice Detail Type"
        '
        'GMReportsSalesBadDebt
        '
        Me.GMReportsSalesBadDebt.Name = "GMReportsSalesBadDebt"
        Me.GMReportsSalesBadDebt.Size = New System.Drawing.Size(293, 22)
        Me.GMReportsSalesBadDebt.Text = "Print Bad De&bt Invoice List"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(290, 6)
        '
        'GMReportsARReceiptsSummary
        '
        Me.GMReportsARReceiptsSummary.Name = "GMReportsARReceiptsSummary"
        Me.GMReportsARReceiptsSummary.Size = New System.Drawing.Size(293, 22)
        Me.GMReportsARReceiptsSummary.Text = "Print &A/R Receipts Summary"
        Me.GMReportsARReceiptsSummary.ToolTipText = "Print A/R Receipts (Summary)"
        '
        'GMReportsARReceiptsDetail
        '
        Me.GMReportsARReceiptsDetail.Name = "GMReportsARReceiptsDetail"
        Me.GMReportsARReceiptsDetail.Size = New System.Drawing.Size(293, 22)
        Me.GMReportsARReceiptsDetail.Text = "Print A/R Receipts D&etail"
        Me.GMReportsARReceiptsDetail.ToolTipText = "Print A/R Receipts with distribution list"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(290, 6)
        '
        'GMReportsSalesTaxList
        '
        Me.GMReportsSalesTaxList.Name = "GMReportsSalesTaxList"
        Me.GMReportsSalesTaxList.Size = New System.Drawing.Size(293, 22)
        Me.GMReportsSalesTaxList.Text = "Print Sales Tax Summary Li&st"
        Me.GMReportsSalesTaxList.ToolTipText = "Print Sales Tax Collected / Paid List"
        '
        'GMReportsCustOutstandingList
        '
        Me.GMReportsCustOutstandingList.Name = "GMReportsCustOutstandingList"
        Me.GMReportsCustOutstandingList.Size = New System.Drawing.Size(293, 22)
        Me.GMReportsCustOutstandingList.Text = "Print O&utstanding Summary by Customer"
        Me.GMReportsCustOutstandingList.ToolTipText = "Print Customer Outstanding Balance list"
        '
        'GMReportsCustOutstandingInvoiceList
        '
        Me.GMReportsCustOutstandingInvoiceList.Name = "GMReportsCustOutstandingInvoiceList"
        Me.GMReportsCustOutstandingInvoiceList.Size = New System.Drawing.Size(293, 22)
        Me.GMReportsCustOutstandingInvoiceList.Text = "Print Customer Outstanding In&voice List"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(290, 6)
        '
        'GMReportsSalesBySalesPerson
        '
        Me.GMReportsSalesBySalesPerson.Name = "GMReportsSalesBySalesPerson"
        Me.GMReportsSalesBySalesPerson.Size = New System.Drawing.Size(293, 22)
        Me.GMReportsSalesBySalesPerson.Text = "Print Sales by Salespers&on (Employee)"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(290, 6)
        '
        'GMReportsTable
        '
        Me.GMReportsTable.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GMReportsTableCustomer, Me.GMReportsTableXMasCustomer, Me.ToolStripSeparator11, Me.GMReportsTableVendor})
        Me.GMReportsTable.Name = "GMReportsTable"
        Me.GMReportsTable.Size = New System.Drawing.Size(293, 22)
        Me.GMReportsTable.Text = "Ta&ble List"
        Me.GMReportsTable.ToolTipText = "Table Lists"
        '
        'GMReportsTableCustomer
        '
        Me.GMReportsTableCustomer.Name = "GMReportsTableCustomer"
        Me.GMReportsTableCustomer.Size = New System.Drawing.Size(206, 22)
        Me.GMReportsTableCustomer.Text = "&Customer List"
        Me.GMReportsTableCustomer.ToolTipText = "Print Customer List"
        '
        'GMReportsTableXMasCustomer
        '
        Me.GMReportsTableXMasCustomer.Name = "GMReportsTableXMasCustomer"
        Me.GMReportsTableXMasCustomer.Size = New System.Drawing.Size(206, 22)
        Me.GMReportsTableXMasCustomer.Text = "Customers on X-Mas List"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(203, 6)
        '
        'GMReportsTableVendor
        '
        Me.GMReportsTableVendor.Name = "GMReportsTableVendor"
        Me.GMReportsTableVendor.Size = New System.Drawing.Size(206, 22)
        Me.GMReportsTableVendor.Text = "&Vendor List"
        Me.GMReportsTableVendor.ToolTipText = "Print Vendor List"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(290, 6)
        '
        'GMReportsTableMisc
        '
        Me.GMReportsTableMisc.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GMReportsTableMiscLetterhead, Me.GMReportsTableMiscFaxCover})
        Me.GMReportsTableMisc.Name = "GMReportsTableMisc"
        Me.GMReportsTableMisc.Size = New System.Drawing.Size(293, 22)
        Me.GMReportsTableMisc.Text = "&Miscellaneous"
        '
        'GMReportsTableMiscLetterhead
        '
        Me.GMReportsTableMiscLetterhead.Name = "GMReportsTableMiscLetterhead"
        Me.GMReportsTableMiscLetterhead.Size = New System.Drawing.Size(185, 22)
        Me.GMReportsTableMiscLetterhead.Text = "Print &Letterhead"
        '
        'GMReportsTableMiscFaxCover
        '
        Me.GMReportsTableMiscFaxCover.Name = "GMReportsTableMiscFaxCover"
        Me.GMReportsTableMiscFaxCover.Size = New System.Drawing.Size(185, 22)
        Me.GMReportsTableMiscFaxCover.Text = "Print &Fax Cover Sheet"
        '
        'GMGlobal
        '
        Me.GMGlobal.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GMGlobalChangeCustCode, Me.GMGlobalVendorCode, Me.GMGlobalSalesManId})
        Me.GMGlobal.Name = "GMGlobal"
        Me.GMGlobal.Size = New System.Drawing.Size(53, 20)
        Me.GMGlobal.Text = "&Global"
        Me.GMGlobal.ToolTipText = "Change ID and Codes globally"
        '
        'GMGlobalChangeCustCode
        '
        Me.GMGlobalChangeCustCode.Name = "GMGlobalChangeCustCode"
        Me.GMGlobalChangeCustCode.Size = New System.Drawing.Size(201, 22)
        Me.GMGlobalChangeCustCode.Text = "&Change Customer Code"
        Me.GMGlobalChangeCustCode.ToolTipText = "Change Customer Code globally"
        '
        'GMGlobalVendorCode
        '
        Me.GMGlobalVendorCode.Name = "GMGlobalVendorCode"
        Me.GMGlobalVendorCode.Size = New System.Drawing.Size(201, 22)
        Me.GMGlobalVendorCode.Text = "Change &Vendor Code"
        Me.GMGlobalVendorCode.ToolTipText = "Change Vendor Code globally"
        '
        'GMGlobalSalesManId
        '
        Me.GMGlobalSalesManId.Name = "GMGlobalSalesManId"
        Me.GMGlobalSalesManId.Size = New System.Drawing.Size(201, 22)
        Me.GMGlobalSalesManId.Text = "Change &Salesman ID"
        Me.GMGlobalSalesManId.ToolTipText = "Change Salesman ID"
        '
        'GMSystem
        '
        Me.GMSystem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GMSystemUserMaint, Me.GMSystemChangPassword, Me.ToolStripSeparator12, Me.GMSystemCompanyDefaults, Me.GMSystemSalesTax, Me.GMSystemLogo, Me.GMSystemEMailDef, Me.ToolStripSeparator13, Me.GMSystemGridSet, Me.ToolStripSeparator14, Me.GMSystemLicense, Me.ToolStripSeparator15, Me.GMSystemAbout, Me.GMSystemUpGrade})
        Me.GMSystem.Name = "GMSystem"
        Me.GMSystem.Size = New System.Drawing.Size(57, 20)
        Me.GMSystem.Text = "&System"
        Me.GMSystem.ToolTipText = "System wide changes and settings"
        '
        'GMSystemUserMaint
        '
        Me.GMSystemUserMaint.Name = "GMSystemUserMaint"
        Me.GMSystemUserMaint.Size = New System.Drawing.Size(291, 22)
        Me.GMSystemUserMaint.Text = "System &User Maintanence"
        Me.GMSystemUserMaint.ToolTipText = "User Maintenance and user rights"
        '
        'GMSystemChangPassword
        '
        Me.GMSystemChangPassword.Name = "GMSystemChangPassword"
        Me.GMSystemChangPassword.Size = New System.Drawing.Size(291, 22)
        Me.GMSystemChangPassword.Text = "&Change Password"
        Me.GMSystemChangPassword.ToolTipText = "Change Password"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(288, 6)
        '
        'GMSystemCompanyDefaults
        '
        Me.GMSystemCompanyDefaults.Name = "GMSystemCompanyDefaults"
        Me.GMSystemCompanyDefaults.Size = New System.Drawing.Size(291, 22)
        Me.GMSystemCompanyDefaults.Text = "Company &Profile"
        Me.GMSystemCompanyDefaults.ToolTipText = "Company information"
        '
        'GMSystemSalesTax
        '
        Me.GMSystemSalesTax.Name = "GMSystemSalesTax"
        Me.GMSystemSalesTax.Size = New System.Drawing.Size(291, 22)
        Me.GMSystemSalesTax.Text = "Sales &Tax Defaults"
        Me.GMSystemSalesTax.ToolTipText = "Sales Tax Defaults"
        '
        'GMSystemLogo
        '
        Me.GMSystemLogo.Name = "GMSystemLogo"
        Me.GMSystemLogo.Size = New System.Drawing.Size(291, 22)
        Me.GMSystemLogo.Text = "System &Logo"
        Me.GMSystemLogo.ToolTipText = "Set Company Logo"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(288, 6)
        '
        'GMSystemGridSet
        '
        Me.GMSystemGridSet.Name = "GMSystemGridSet"
        Me.GMSystemGridSet.Size = New System.Drawing.Size(291, 22)
        Me.GMSystemGridSet.Text = "Reset all Grid Layout to Defa&ult Settings"
        Me.GMSystemGridSet.ToolTipText = "Reset all Grid to default settings"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(288, 6)
        '
        'GMSystemLicense
        '
        Me.GMSystemLicense.Name = "GMSystemLicense"
        Me.GMSystemLicense.Size = New System.Drawing.Size(291, 22)
        Me.GMSystemLicense.Text = "License &Key"
        Me.GMSystemLicense.ToolTipText = "System License"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(288, 6)
        '
        'GMSystemAbout
        '
        Me.GMSystemAbout.Name = "GMSystemAbout"
        Me.GMSystemAbout.Size = New System.Drawing.Size(291, 22)
        Me.GMSystemAbout.Text = "&About VSI - Very Simple Invoicing System"
        Me.GMSystemAbout.ToolTipText = "About GenInv System"
        '
        'GMSystemUpGrade
        '
        Me.GMSystemUpGrade.Name = "GMSystemUpGrade"
        Me.GMSystemUpGrade.Size = New System.Drawing.Size(291, 22)
        Me.GMSystemUpGrade.Text = "Upgrade Data File"
        '
        'GMHelp
        '
        Me.GMHelp.Name = "GMHelp"
        Me.GMHelp.Size = New System.Drawing.Size(44, 20)
        Me.GMHelp.Text = "&Help"
        '
        'StatBar
        '
        Me.StatBar.Location = New System.Drawing.Point(0, 741)
        Me.StatBar.Name = "StatBar"
        Me.StatBar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatBarPan1, Me.StatBarPan2, Me.StatBarPan3})
        Me.StatBar.ShowPanels = True
        Me.StatBar.Size = New System.Drawing.Size(1222, 24)
        Me.StatBar.TabIndex = 3
        Me.StatBar.Text = "VSI - Very Simple Invoicing System  F1 - Help "
        '
        'StatBarPan1
        '
        Me.StatBarPan1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatBarPan1.Name = "StatBarPan1"
        Me.StatBarPan1.Text = "VSI - Very Simple Invoicing System   F1 - Help "
        Me.StatBarPan1.Width = 905
        '
        'StatBarPan2
        '
        Me.StatBarPan2.Name = "StatBarPan2"
        Me.StatBarPan2.Width = 200
        '
        'StatBarPan3
        '
        Me.StatBarPan3.Name = "StatBarPan3"
        '
        'TSMenu
        '
        Me.TSMenu.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNetHelpProvider.SetHelpKeyword(Me.TSMenu, "GenInv_Form_FrmMain.htm#FrmMain_TSMenu")
        Me.CNetHelpProvider.SetHelpNavigator(Me.TSMenu, System.Windows.Forms.HelpNavigator.Topic)
        Me.TSMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.TSMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMenuInvoice, Me.TSMenuCustomer, Me.TSMenuReceipts, Me.TSMenuPrInvoices, Me.TSMenuPayables, Me.TSMenuExit})
        Me.TSMenu.Location = New System.Drawing.Point(0, 24)
        Me.TSMenu.Name = "TSMenu"
        Me.CNetHelpProvider.SetShowHelp(Me.TSMenu, True)
        Me.TSMenu.Size = New System.Drawing.Size(1222, 27)
        Me.TSMenu.TabIndex = 4
        '
        'TSMenuInvoice
        '
        Me.TSMenuInvoice.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSMenuInvoice.Image = CType(resources.GetObject("TSMenuInvoice.Image"), System.Drawing.Image)
        Me.TSMenuInvoice.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSMenuInvoice.Name = "TSMenuInvoice"
        Me.TSMenuInvoice.Size = New System.Drawing.Size(24, 24)
        Me.TSMenuInvoice.Text = "Invoice"
        Me.TSMenuInvoice.ToolTipText = "Invoicing"
        '
        'TSMenuCustomer
        '
        Me.TSMenuCustomer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSMenuCustomer.Image = CType(resources.GetObject("TSMenuCustomer.Image"), System.Drawing.Image)
        Me.TSMenuCustomer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSMenuCustomer.Name = "TSMenuCustomer"
        Me.TSMenuCustomer.Size = New System.Drawing.Size(24, 24)
        Me.TSMenuCustomer.Text = "Customer"
        Me.TSMenuCustomer.ToolTipText = "Customer Profile Maintenance"
        '
        'TSMenuReceipts
        '
        Me.TSMenuReceipts.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSMenuReceipts.Image = CType(resources.GetObject("TSMenuReceipts.Image"), System.Drawing.Image)
        Me.TSMenuReceipts.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSMenuReceipts.Name = "TSMenuReceipts"
        Me.TSMenuReceipts.Size = New System.Drawing.Size(24, 24)
        Me.TSMenuReceipts.Text = "Receipts"
        Me.TSMenuReceipts.ToolTipText = "Receipts (Receive Payments)"
        '
        'TSMenuPrInvoices
        '
        Me.TSMenuPrInvoices.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSMenuPrInvoices.Image = CType(resources.GetObject("TSMenuPrInvoices.Image"), System.Drawing.Image)
        Me.TSMenuPrInvoices.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSMenuPrInvoices.Name = "TSMenuPrInvoices"
        Me.TSMenuPrInvoices.Size = New System.Drawing.Size(24, 24)
        Me.TSMenuPrInvoices.Text = "Print Invoices"
        Me.TSMenuPrInvoices.ToolTipText = "Print Invoices"
        '
        'TSMenuPayables
        '
        Me.TSMenuPayables.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSMenuPayables.Image = CType(resources.GetObject("TSMenuPayables.Image"), System.Drawing.Image)
        Me.TSMenuPayables.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSMenuPayables.Name = "TSMenuPayables"
        Me.TSMenuPayables.Size = New System.Drawing.Size(24, 24)
        Me.TSMenuPayables.Text = "Payables"
        Me.TSMenuPayables.ToolTipText = "Payables Invoice"
        '
        'TSMenuExit
        '
        Me.TSMenuExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSMenuExit.Image = CType(resources.GetObject("TSMenuExit.Image"), System.Drawing.Image)
        Me.TSMenuExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSMenuExit.Name = "TSMenuExit"
        Me.TSMenuExit.Size = New System.Drawing.Size(24, 24)
        Me.TSMenuExit.Text = "Exit"
        Me.TSMenuExit.ToolTipText = "Close GenInv System"
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "VSI_System.chm"
        '
        'GMSystemEMailDef
        '
        Me.GMSystemEMailDef.Name = "GMSystemEMailDef"
        Me.GMSystemEMailDef.Size = New System.Drawing.Size(291, 22)
        Me.GMSystemEMailDef.Text = "Set E-&Mail Defaults"
        '
        'C1SizerL
        '
        Me.C1SizerL.SetAutoResize(Me, True)
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1222, 765)
        Me.Controls.Add(Me.TSMenu)
        Me.Controls.Add(Me.StatBar)
        Me.Controls.Add(Me.MainMenu)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "GenInv_Form_FrmMain.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MainMenu
        Me.Name = "FrmMain"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VSI - Very Simple Invoicing System   F1 - Help "
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        CType(Me.StatBarPan1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatBarPan2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatBarPan3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TSMenu.ResumeLayout(False)
        Me.TSMenu.PerformLayout()
        CType(Me.C1SizerL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents GMFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMFileOpenExisting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMFileCreateNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GMFileReIndex As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GMFileExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMCustomer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMReceipts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMReceiptsReceive As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMReceiptsReverse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMTables As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMTablesInvDetType As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMTablePayType As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GMTablesSalesperson As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMPrintInvoices As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMPayables As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMPayablesInvoices As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GMPayablePayment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GMPayablesVendor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GMPayableReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMPayableReportsOutStandingDueDate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMPayablesReportsPayablesList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMPayableReportsPayableType As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMPayableType As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMReportsStatement As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMReportsInvoiceListClosed As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMReportsAgingList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GMReportsSalesDetailType As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GMReportsARReceiptsSummary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMReportsARReceiptsDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GMReportsSalesTaxList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMReportsCustOutstandingList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GMReportsTable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMReportsTableCustomer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GMReportsTableVendor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMGlobal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMGlobalChangeCustCode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMGlobalVendorCode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMGlobalSalesManId As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMSystem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMSystemUserMaint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMSystemChangPassword As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GMSystemCompanyDefaults As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMSystemSalesTax As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMSystemLogo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GMSystemGridSet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GMSystemLicense As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GMSystemAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatBar As System.Windows.Forms.StatusBar
    Friend WithEvents StatBarPan1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatBarPan2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents TSMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents TSMenuInvoice As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSMenuReceipts As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSMenuCustomer As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSMenuPrInvoices As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSMenuPayables As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSMenuExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents GMTablesCustomer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatBarPan3 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents GMPayableReversePayment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMPayableReportsAging As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GMPayableReportsPayablePaidList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMReportsInvoiceListOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GMReportsCustOutstandingInvoiceList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMReportsTableMisc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMReportsTableMiscLetterhead As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMReportsTableMiscFaxCover As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents GMReportsSalesBySalesPerson As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GMReportsTableXMasCustomer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMSystemUpGrade As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMReportsSalesBadDebt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents C1SizerL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents GMFileBackup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GMHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMReportsInvoiceDetailList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GMSystemEMailDef As System.Windows.Forms.ToolStripMenuItem
End Class
