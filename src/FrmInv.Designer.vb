Partial Class FrmInv
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LblSalesMan As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblInvDate As System.Windows.Forms.Label
    Friend WithEvents lblInvoice As System.Windows.Forms.Label
    Friend WithEvents lblDueDate As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblPosted As System.Windows.Forms.Label
    Friend WithEvents lblGstText As System.Windows.Forms.Label
    Friend WithEvents lblCust_ID As System.Windows.Forms.Label
    Friend WithEvents lblPhoneCap As System.Windows.Forms.Label
    Friend WithEvents lblbAtten As System.Windows.Forms.Label
    Friend WithEvents lblBName As System.Windows.Forms.Label
    Friend WithEvents lblBAddr1 As System.Windows.Forms.Label
    Friend WithEvents lblBAddr2 As System.Windows.Forms.Label
    Friend WithEvents lblBCity As System.Windows.Forms.Label
    Friend WithEvents lblBProvince As System.Windows.Forms.Label
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents lblEmpCode As System.Windows.Forms.Label
    Friend WithEvents lblFaxCap As System.Windows.Forms.Label
    Friend WithEvents lblBPostalCode As System.Windows.Forms.Label
    Friend WithEvents lblBCountry As System.Windows.Forms.Label
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents lblGstAmount As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lblOutStand As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents MnuInv As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFind As ToolStripMenuItem
    Friend WithEvents mnuInvFindInvSch As ToolStripMenuItem
    Friend WithEvents mnuInvFindQuickSearch As ToolStripMenuItem
    Friend WithEvents mnuInvFindSearchByDetail As ToolStripMenuItem
    Friend WithEvents mnuNewInvoice As ToolStripMenuItem
    Friend WithEvents mnuEdit As ToolStripMenuItem
    Friend WithEvents mnuEditInvHeader As ToolStripMenuItem
    Friend WithEvents mnuEditInvDetail As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents mnuEditCustomer As ToolStripMenuItem
    Friend WithEvents mnuNext As ToolStripMenuItem
    Friend WithEvents mnuPrevious As ToolStripMenuItem
    Friend WithEvents mnuSchByDetail As ToolStripMenuItem
    Friend WithEvents mnuView As ToolStripMenuItem
    Friend WithEvents mnuViewInvoiceHeader As ToolStripMenuItem
    Friend WithEvents mnuViewDetail As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents mnuViewCustomerInformation As ToolStripMenuItem
    Friend WithEvents mnuPost As ToolStripMenuItem
    Friend WithEvents mnuPostInvoice As ToolStripMenuItem
    Friend WithEvents mnuPostReOpen As ToolStripMenuItem
    Friend WithEvents mnuPrint As ToolStripMenuItem
End Class
