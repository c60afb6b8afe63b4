' Declares part of a Windows Forms window made of designer-declared menu items, toolbar buttons,
' labels, group boxes, a help provider and a C1 sizer. The constructor builds these controls
' through InitializeComponent and then records the invoice number passed in. Code that runs after
' construction, such as the form's Load handling, can read that number from nStartInv.
Imports C1.C1Report
Imports VB = Microsoft.VisualBasic
Imports C1.Win.C1List
Imports VistaDB
Imports VistaDB.Provider
Imports System.ComponentModel
Imports C1.Win.C1TrueDBGrid

Partial Public Class FrmInv
    Inherits System.Windows.Forms.Form

    Private cIndex As String
    ''' <summary>
    ''' Starting invoice number copied from the constructor argument. As a Long it can hold any
    ''' 64-bit value, and it is stored with no range check, so zero or negative numbers are kept as
    ''' given.
    ''' </summary>
    Dim nStartInv As Long
#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' WithEvents lets handler methods attach to these fields through Handles clauses. When
    ''' InitializeComponent assigns a control to a field, the handlers declared for that field are
    ''' hooked to it, and reassigning the field moves them to the new instance.
    ''' </summary>
    Friend WithEvents mnuHandShip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblVoid As System.Windows.Forms.Label
    Friend WithEvents mnuStatus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStatusVoid As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuStatusBD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblBadDebt As System.Windows.Forms.Label
    ''' <summary>
    ''' A HelpProvider shows help text or help-file topics for the controls registered with it when
    ''' the user presses F1 on them.
    ''' </summary>
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents lblPaid As System.Windows.Forms.Label
    ''' <summary>
    ''' This replaces the parameterless constructor, so a number must be supplied to create the
    ''' form. InitializeComponent runs first because it creates every control field, and only then
    ''' is the invoice number stored.
    ''' </summary>
    Public Sub New(ByVal nInv As Long)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        nStartInv = nInv


    End Sub

    'Required by the Windows Form Designer
    Friend WithEvents mnuPrintInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPrintEnvelope As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvPayment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPaymentAllTransactions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPaymentCustomerTotalOutstanding As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvoiceExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSFind As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSFindQS As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSFindDetail As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSPrevious As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuEditSalesMan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' A LinkLabel raises LinkClicked when its link text is clicked, and a click has no effect
    ''' unless a handler responds to that event.
    ''' </summary>
    Friend WithEvents llEMail As System.Windows.Forms.LinkLabel
    Friend WithEvents TSEDIT As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblSAddr2 As System.Windows.Forms.Label
    Friend WithEvents lblSAddr1 As System.Windows.Forms.Label
    Friend WithEvents lblSName As System.Windows.Forms.Label
    Friend WithEvents lblSCountry As System.Windows.Forms.Label
    Friend WithEvents lblSAtten As System.Windows.Forms.Label
    Friend WithEvents lblSPostalCode As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblSProvince As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents lblSCity As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lblPONum As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblInvTotal As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblPstAmount As System.Windows.Forms.Label
    Friend WithEvents lblPstText As System.Windows.Forms.Label
    Friend WithEvents lblHandShip As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents mnuPaymentPayInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The C1SizerLight component from the C1Sizer library rescales the form's controls and fonts
    ''' when the form changes size.
    ''' </summary>
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
#End Region

End Class
