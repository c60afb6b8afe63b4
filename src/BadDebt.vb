''' <summary>
''' Dialog that marks an invoice as a bad debt with an effective date, or removes that mark. The
''' caller passes the invoice number. On load, the form finds the invoice in the shared invoice
''' table, fills the checkbox, date and tooltips for one of the two modes, and records which mode in
''' lBad. Save finds the invoice again, locks the row, writes or clears BadDebt and AsOfBd, posts,
''' unlocks and refreshes the customer's credit limit. DialogResult is OK only when the row was
''' written, and No in every other case.
''' </summary>
Public Class BadDebt
    Inherits System.Windows.Forms.Form

    Dim nInvoice As Long
    ''' <summary>
    ''' True when the invoice was already a bad debt at load, so Save removes the mark; False means
    ''' Save adds it.
    ''' </summary>
    Dim lBad As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' With the parameterless constructor nInvoice stays 0, so the lookup key becomes "INVOICE:0".
    ''' </summary>
    Friend Sub New(ByVal nInv As Long)
        Me.New()
        nInvoice = nInv
    End Sub

    Private Sub BadDebt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lBad = False
        ' If the invoice is not found, the controls keep their designer state and lBad stays
        ' False.
        If SysVar.TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False) Then
            lblInvoice.Text = nInvoice.ToString
            If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "BadDebt") Then
                lBad = True
                ChkBadDebt.Checked = True
                ChkBadDebt.Text = "Remove Invoice as Bad Debt"
                ' A null AsOfBd is shown as an empty date rather than as some default date.
                If SysVar.TInvoiceTable.Get("AsOfBd").IsNull Then
                    C1DAsOfBD.ValueIsDbNull = True
                Else
                    C1DAsOfBD.Value = SysVar.TInvoiceTable.Get("AsOfBd").Value
                End If
                btnSave.Text = "&Remove Bad Debt"
                ToolTip.SetToolTip(C1DAsOfBD, "Effective Date Invoice Marked as Bad Debt")
                ToolTip.SetToolTip(btnSave, "Remove Invoice as Bad Debt and Exit")
            Else
                lBad = False
                ChkBadDebt.Checked = True
                ChkBadDebt.Text = "Mark Invoice as Bad Debt"
                ' Marking defaults the effective date to today, with the time part removed.
                C1DAsOfBD.Value = Now().Date
                ToolTip.SetToolTip(ChkBadDebt, "Check to Mark Invoice as Bad Debt")
                ToolTip.SetToolTip(C1DAsOfBD, "Enter Effective Date of Invoice as Bad Debt")
                ToolTip.SetToolTip(btnSave, "Mark Invoice as Bad Debt and Exit")
            End If
        End If
        ToolTip.SetToolTip(btnCancel, "Cancel and Exit")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub BadDebt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = CType(ChrW(13), Char) Then
            e.Handled = True 'disable the sound
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim sCustomer As String
        ' A missing date blocks only marking; removal ignores the date because it nulls AsOfBd
        ' anyway.
        If C1DAsOfBD.ValueIsDbNull Then
            If Not lBad Then
                MsgBox("Please Enter Effective Date Invoice to be Marked as Bad Debt", MsgBoxStyle.Critical, "Mark Invoices as Bad Debt")
                Exit Sub
            End If
        End If
        Cursor.Current = Cursors.WaitCursor
        If SysVar.TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False) Then
            ' The customer id is read before the write so the credit limit can be refreshed
            ' afterwards.
            sCustomer = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString
            If DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice Header Record") Then
                If lBad Then
                    SysVar.TInvoiceTable.PutBoolean("BadDebt", False)
                    SysVar.TInvoiceTable.PutNull("AsOfBd")
                Else
                    SysVar.TInvoiceTable.PutBoolean("BadDebt", True)
                    SysVar.TInvoiceTable.PutDateTime("AsOfBd", CDate(C1DAsOfBD.Value))
                End If
                ' Post runs before Unlock so the change is saved while the lock is still held.
                SysVar.TInvoiceTable.Post()
                SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
                SysFunc.UpdateCreditLimit(sCustomer.ToString)
                ' Puts the shared table back on this invoice after the credit-limit update.
                SysVar.TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False)
                DialogResult = Windows.Forms.DialogResult.OK
            Else
                MsgBox("Invoice Locked by Another User. CANNOT Save Record.", MsgBoxStyle.Critical, "Mark/Remove Invoice as Bad Debt")
                DialogResult = Windows.Forms.DialogResult.No
            End If
        Else
            DialogResult = Windows.Forms.DialogResult.No
        End If
        Cursor.Current = Cursors.Default
    End Sub
End Class
