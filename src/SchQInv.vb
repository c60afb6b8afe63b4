''' <summary>
''' A modal search dialog that finds an invoice by number in the shared invoice table and reports
''' the result through SysVar.iInvoiceNum and the dialog result. The number given to the constructor
''' is written to SysVar.iInvoiceNum on load, so that value stays in place unless a search succeeds.
''' OK looks the typed number up and, on a match, stores the invoice read from the found record and
''' closes with OK. Exit closes with No.
''' </summary>
Public Class SchQInv

#Region "Variable Decleration"
    ''' <summary>
    ''' Set only by the Long constructor, so it stays zero when the parameterless constructor is
    ''' used.
    ''' </summary>
    Dim nInvNum As Long
#End Region

#Region "Close And Exit"
    Private Sub SchQInv_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        nInvNum = Nothing
        GC.Collect()
    End Sub
#End Region

#Region "Subs And Function"

    ''' <summary>
    ''' Enter is marked handled and sent on as Tab, so it moves to the next control instead of
    ''' acting on the focused one.
    ''' </summary>
    Private Sub SchQInv_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Friend Sub New(ByVal nNum As Long)
        '*********************************************************************************************
        'Added Program Call Initialization
        '**********************************************************************************************
        Me.New()
        nInvNum = nNum
    End Sub

#End Region

#Region "Search Information"

    Private Sub SchQInv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-----------------------------------------------------------------------------------------
        'Add Tooltip To Obect On Screen 
        '-----------------------------------------------------------------------------------------
        ToolTip.SetToolTip(C1NSchInv, "Enter Invoice Number you are looking for")
        ToolTip.SetToolTip(btnExit, "Close and Exit Quick Invoice Search Screen")
        ToolTip.SetToolTip(btnOK, "Return To Invoice Screen")
        '-----------------------------------------------------------------------------------------
        C1NSchInv.Value = 0
        ' Seeding the shared value here means a caller that gets No back still reads the invoice
        ' number it passed in.
        SysVar.iInvoiceNum = nInvNum
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' No, rather than OK, lets the caller tell that the search was abandoned.
        DialogResult = System.Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim nInvNumber As Long = 0
        '*********************************************************
        '*Check For Proper Data
        '*********************************************************
        nInvNumber = C1NSchInv.Value
        ' Zero means nothing was entered, so no lookup is tried.
        If nInvNumber = 0 Then
            MsgBox("Please Enter Invoice # to search Invoice by.", MsgBoxStyle.Critical, "Search Invoice")
            Exit Sub
        End If
        '***********************************************************
        '* CHECK INVOICE FILE TO SEE FIND REQUESTED INVOICE
        '***********************************************************
        If nInvNumber > 0 Then
            ' The key is built as text, so 42 searches for "INVOICE:42" on the INVOICE_INVOICE
            ' index.
            If SysVar.TInvoiceTable.Find("INVOICE:" & nInvNumber, "INVOICE_INVOICE", False, False) Then
                ' The number is read from the matched record's Invoice field, not taken from the
                ' typed value.
                SysVar.iInvoiceNum = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")
            Else
                MsgBox("Invoice Number Not on file.", MsgBoxStyle.Critical, "Search Invoice")
                Exit Sub
            End If
        End If
        nInvNumber = 0
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

#End Region

End Class
