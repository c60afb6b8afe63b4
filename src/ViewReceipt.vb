Imports C1.Win.C1Sizer
Imports C1.Win.C1Input
Imports C1.Win.C1TrueDBGrid
Imports VistaDB.Provider

Public Class ViewReceipt
    Private nInvNo As Long

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' Specific Procedure including the INVOICE NUMBER to be disaplyed in the Load
    ''' </summary>
    ''' <param name="nInv"></param>
    ''' <remarks></remarks>
    Friend Sub New(ByVal nInv As Long)
        ' Load reads nInvNo to fill the label and the query. The parameterless constructor leaves
        ' it at 0, which selects INVOICE = 0.
        Me.New()
        nInvNo = nInv
    End Sub

    ''' <summary>
    ''' Procedure to open all the databases to show the Receipts.
    ''' </summary>
    ''' <remarks>
    ''' This procedure also runs the ffolowing requirements:
    ''' * Create a connection object
    ''' * Read the Invoice Receipts as Payments for the requested Invoice
    ''' * Set the binding data options
    ''' * Check for errors and show an error message if the Invoice Receipts cannot
    ''' * be opened.</remarks>
    Private Sub OpenDatabases()
        Dim bTryAgain As Boolean = True
        'Establishing a new dataset object to be read and loaded in the grid properly.
        Dim dSet As New DataSet
        ' Repeats the connect-and-fill steps after each error message the user chooses to retry,
        ' and stops once a pass completes or the user cancels.
        While bTryAgain = True
            Dim cn As New VistaDBConnection
            Dim adpTransRecp As New VistaDBDataAdapter
            Try
                ' Open CONNECTION to TRANS Receipts for the specific invoice 
                cn.ConnectionString = DBFOpen.ConStr("R")
                cn.Open()
                ' Open specific TRANS Receipt database
                With adpTransRecp
                    ' bound the selecting command to the data adapter using the cn connection
                    .SelectCommand = New VistaDBCommand("SELECT * FROM Trans Where " & _
                    "INVOICE = " & nInvNo, cn)
                    .Fill(dSet, "TRANS")
                    'set the data binding options
                    DbGInvDet.SetDataBinding(dSet, "TRANS", True)
                End With
                ' This is cleared before the cleanup calls, so an error from Dispose or Close
                ' shows its message and then ends the loop instead of filling again.
                bTryAgain = False
                ' clean resources
                adpTransRecp.Dispose()
                cn.Close()
                cn = Nothing
            Catch ex As Exception
                If MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, _
                       "Invoice Receipts Database Connection - SQL Error") = MsgBoxResult.Cancel Then
                    bTryAgain = False
                End If
            Finally
                adpTransRecp.Dispose()
                If cn IsNot Nothing Then cn.Close()
            End Try
        End While
        bTryAgain = False
    End Sub
    ''' <summary>
    ''' Clean the processing variables so they do not use resources
    ''' </summary>
    ''' <remarks>This event is called when the Form is closing. After the Form is closed all the
    ''' variables set with values need to go to null value to save resources used in the specific form
    ''' Call Garbage Collector(GC) to clean up the known used resources little spent during processing.
    ''' </remarks>
    Private Sub ViewReceipt_FormClosing(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.FormClosingEventArgs) _
    Handles Me.FormClosing
        ' Assigns the variable used for Invoice to null 
        nInvNo = Nothing
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Load event for the viewing InvoiceReceipt screen 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' Set the ToolTips messages to be dispplayed in the application.
    ''' Show the Invoice number which receipts are being viewed.
    ''' Call the Procedure "OpenDatabases" for the Invoice Number nInvNo.
    ''' </remarks>
    Private Sub ViewReceipt_Load(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sets the ToolTip caption for the Exit to Main Menu
        ToolTip.SetToolTip(BtnExit, "Close and Exit View Receipts screen")
        ToolTip.SetToolTip(btnReceipt, "Print Reciept - Must highlight payment line to print")
        ' Displays the Invoce Number in the Title label of the applicaion
        lblInvoice.Text = CStr(nInvNo)
        ' Open all the databases when the form is loaded into the application
        OpenDatabases()
    End Sub
    ''' <summary>
    ''' Manage the closing of the View Invoice Receipts Form
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BtnExit_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles BtnExit.Click
        ' Setting DialogResult closes a form shown with ShowDialog and returns No to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub
    ''' <summary>
    ''' Event Handler to chsnge the column with a text that will let the viwers see the type of receipts
    ''' actually present in the view receipts grid
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DbGInvDet_FormatText(ByVal sender As Object, _
                ByVal e As FormatTextEventArgs) Handles DbGInvDet.FormatText
        ' Column 4 holds a one-letter type code. Only the shown text changes here. The labels are
        ' padded to 11 characters so they line up in the grid.
        If e.ColIndex = 4 Then
            If e.Value = "I" Then e.Value = "INVOICE    "
            If e.Value = "P" Then e.Value = "PAYMENT    "
            If e.Value = "X" Then e.Value = "DEBIT NOTE "
            If e.Value = "Y" Then e.Value = "CREDIT NOTE"
        End If

    End Sub

    Private Sub btnReceipt_Click(sender As Object, e As EventArgs) Handles btnReceipt.Click
        ' A Bookmark below zero means no current row, so nothing is printed.
        If Me.DbGInvDet.Bookmark >= 0 Then
            Dim strRecpType As String = ""
            Dim nRecptNbr As Long = 0
            strRecpType = Me.DbGInvDet(Me.DbGInvDet.Bookmark, 4).ToString()  'Travel the grid for the selected row and return the value of the fifth column
            ' Trim lets both the raw code "P" and the padded "PAYMENT    " label match.
            If strRecpType.ToString.Trim = "P" Or strRecpType.ToString.Trim = "PAYMENT" Then
                ' CLng throws if the sixth column is empty or not numeric.
                nRecptNbr = CLng(Me.DbGInvDet(Me.DbGInvDet.Bookmark, 5))
                Dim PrintRcpt As New PrPayRec(nRecptNbr)
                ' Both buttons stay disabled until the receipt dialog returns.
                Me.BtnExit.Enabled = False
                Me.btnReceipt.Enabled = False
                PrintRcpt.ShowDialog(Me)
                PrintRcpt.Dispose()
                Me.BtnExit.Enabled = True
                Me.btnReceipt.Enabled = True
            End If
            strRecpType = Nothing
            nRecptNbr = 0
        End If
    End Sub
End Class
