' Menu and toolbar commands for the invoice form: re-opening, voiding, paying, bad debt,
' handling/shipping charges, searching, and viewing related records. Most handlers read the
' invoice number from lblInvoice with Val. They check lblVoid, the OPEN/CLOSED text in lblPosted
' and ScrAccess before doing anything. Dialog-driven handlers re-find the invoice in TInvoiceTable
' on the INVOICE_INVOICE index and call LoadInvRec when the dialog returns OK. Re-open and void
' lock the invoice header with LockRecord, then delete each A/R transaction found by Find on
' TRANS_INVOICE along with its TOffSetTable rows matched by TransNo. They release every lock
' through Unlock on the row's RowId.
Imports VistaDB
Imports VistaDB.DDA

Partial Public Class FrmInv
    Inherits System.Windows.Forms.Form

#Region "Invoice Menu Items"
    ''' <summary>
    ''' Re-opens a posted invoice. It refuses void invoices, invoices whose status label already
    ''' reads OPEN, and invoices with any payment transaction (TransType "P"). After the user
    ''' confirms, it deletes every transaction for the invoice with its offset rows and sets InvStat
    ''' back to OPEN. If ScrAccess(3, "W") fails, nothing happens and no message is shown.
    ''' </summary>
    Private Sub mnuPostReOpen_Click(sender As Object, e As EventArgs) Handles mnuPostReOpen.Click
        ' Re-Open Posted Invoice
        'Determine the transactions posted against the invoice and remove the transactions

        'Then reopen the invoice
        If lblVoid.Visible Then
            MsgBox("Void Invoice!", MsgBoxStyle.Critical, "Invoice Marked as Void")
            Exit Sub
        End If

        Dim invoice As Long = 0

        If ScrAccess(3, "W") Then
            ' OK to Reopen invoice
            If lblPosted.Text.ToString.Trim.ToUpper = "OPEN" Then
                MsgBox("Open Invoice!", MsgBoxStyle.Critical, "Re-Open Posted Invoice")
                Exit Sub
            Else
                ' The wait cursor is set only on the path that continues; the OPEN branch has
                ' already returned.
                Cursor.Current = Cursors.WaitCursor
            End If
            ' Val gives 0 for text that does not start with a number, so a blank label searches
            ' for invoice 0.
            invoice = Val(lblInvoice.Text.ToString)
            'Scan the Transactions Table to determine if any payments have been posted against the Invoice
            Dim NewInvoice As Boolean = True

            ' Find positions on the first transaction for the invoice, and the loop walks forward
            ' with Next while the Invoice column still matches. Example: invoice 100 with rows
            ' typed "I" then "P" stops on the second row with NewInvoice False.
            TTransTable.ActiveIndex = "TRANS_INVOICE"
            If TTransTable.Find("INVOICE:" & invoice, "TRANS_INVOICE", False, False) Then
                Do While GetInt64Data(TTransTable, "Invoice") = invoice And Not TTransTable.EndOfTable
                    If GetStrData(TTransTable, "Transtype") = "P" Then
                        NewInvoice = False
                        Exit Do
                    Else
                        TTransTable.Next()
                    End If
                Loop
            End If
            ' NewInvoice stays True only when no "P" row was seen, so False here means a payment
            ' blocks the re-open.
            If NewInvoice = False Then
                Cursor.Current = Cursors.Default
                MsgBox("CANNOT Re-Open this Invoice. Payment Posted against invoice. " & _
                       "You have to Reverse payment before you can re-open invoice.", _
                       MsgBoxStyle.Critical, "Re-Open Invoice")
                Exit Sub
            End If
            Dim Ans As MsgBoxResult = MsgBox("Re-Open Posted Invoice?", MsgBoxStyle.YesNo, "Re-Open Posted Invoice")
            If Ans = MsgBoxResult.No Then Exit Sub
            Dim TransNo As Long = 0

            ' Update the History Files
            'LOCK the Invoice record
            TInvoiceTable.Find("INVOICE:" & invoice, "INVOICE_INVOICE", False, False)
            ' The header lock is taken before any deletion and held until the status update below.
            ' Each early exit inside the deletion loop unlocks the header before returning.
            If Not LockRecord(TInvoiceTable, "Invoice Header Record") Then
                Cursor.Current = Cursors.Default
                MsgBox("Invoice Record locked by another user. Cannot Re-Open", MsgBoxStyle.Critical, "Re-Open Posted Invoice")
                Exit Sub
            End If

            Dim TransFound As Boolean = True
            Dim OFFTransFound As Boolean = True

            ' Each pass calls Find again instead of Next, because the row just found is deleted;
            ' the following Find lands on the next remaining transaction. Three transactions take
            ' four Finds, and the fourth fails and ends the loop.
            TTransTable.ActiveIndex = "TRANS_INVOICE"
            'LOCK each transaction individually and delete.  Also, LOCK each offset trans (detail-level transactions) and delete.  
            'again, individually.  just need to get the invoice locked.
            Do While TransFound
                If TTransTable.Find("INVOICE:" & invoice, "TRANS_INVOICE", False, False) Then
                    If LockRecord(TTransTable, "A/R Transaction Record") Then
                        TransNo = GetInt64Data(TTransTable, "TransNo")
                        OFFTransFound = True
                        ' Offset rows are removed the same way: find the first row for TransNo,
                        ' lock, delete, post, unlock, and repeat until Find fails.
                        Do While OFFTransFound
                            If TOffSetTable.Find("TRANSNO:" & TransNo, "OFFSET_TRANSNO", False, False) Then
                                If LockRecord(TOffSetTable, "A/R Transaction Detail Record") Then
                                    TOffSetTable.Delete()
                                    TOffSetTable.Post()
                                    TOffSetTable.Unlock(TOffSetTable.CurrentRow.RowId)
                                Else
                                    ' If an offset row cannot be locked, both the transaction and
                                    ' header locks are released before returning. Offset rows
                                    ' already deleted stay deleted.
                                    TTransTable.Unlock(TTransTable.CurrentRow.RowId)
                                    TInvoiceTable.Unlock(TInvoiceTable.CurrentRow.RowId)
                                    Cursor.Current = Cursors.Default
                                    Exit Sub
                                End If
                            Else
                                OFFTransFound = False
                                Exit Do
                            End If
                        Loop
                        ' The transaction row is deleted only after all of its offset rows are
                        ' gone.
                        TTransTable.Delete()
                        TTransTable.Post()
                        TTransTable.Unlock(TTransTable.CurrentRow.RowId)
                    Else
                        TInvoiceTable.Unlock(TInvoiceTable.CurrentRow.RowId)
                        Cursor.Current = Cursors.Default
                        Exit Sub
                    End If
                Else
                    TransFound = False
                    Exit Do
                End If
            Loop
            'unlock the invoice record (record already locked), change status and post/unlock
            TInvoiceTable.PutString("InvStat", "OPEN")
            ' The header is still locked from the LockRecord call above, so PutString and Post
            ' write to the locked row before it is released.
            TInvoiceTable.Post()
            TInvoiceTable.Unlock(TInvoiceTable.CurrentRow.RowId)

            'Reload screen with invoice data
            LoadInvRec()
            Cursor.Current = Cursors.Default

            NewInvoice = False
            TransFound = False
            OFFTransFound = False
            TransNo = 0
        End If
        invoice = 0
    End Sub
    ''' <summary>
    ''' Opens the envelope dialog for the displayed customer, but only when the invoice number is
    ''' above 0. A fresh, empty DataSet is passed in along with the fixed arguments 0, "CUSTOMER"
    ''' and False.
    ''' </summary>
    Private Sub mnuPrintEnvelope_Click(sender As Object, e As EventArgs) Handles mnuPrintEnvelope.Click
        ' Print Envelope for Invoice
        Dim CustomerID As String = ""
        Dim Invoice As Long
        Dim BillDS As DataSet
        Invoice = Val(lblInvoice.Text.ToString)
        CustomerID = lblCust_ID.Text.ToString
        If Invoice > 0 Then
            ' Open Dataset & Call Envelope Class
            BillDS = New DataSet
            Dim EnvelopeInv As New Envelope(CustomerID, 0, "CUSTOMER", BillDS, False)
            EnvelopeInv.ShowDialog(Me)
            EnvelopeInv.Dispose()
            BillDS = Nothing
        End If
        CustomerID = Nothing
    End Sub

    ''' <summary>
    ''' Routes toolbar clicks to the matching menu handler by the item's trimmed, upper-cased Name.
    ''' Names not listed fall through and do nothing. TSCLOSE runs the post-invoice handler.
    ''' </summary>
    Private Sub ToolStrip_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip.ItemClicked
        Select Case e.ClickedItem.Name.ToString.Trim.ToUpper
            Case "TSEXIT"
                mnuInvoiceExit_Click(sender, e)
            Case "TSPRINT"
                mnuPrintInvoice_Click(sender, e)
            Case "TSFIND"
                mnuInvFindInvSch_Click(sender, e)
            Case "TSNEW"
                mnuNewInvoice_Click(sender, e)
            Case "TSNEXT"
                mnuNext_Click(sender, e)
            Case "TSPREVIOUS"
                mnuPrevious_Click(sender, e)
            Case "TSCLOSE"
                mnuPostInvoice_Click(sender, e)
            Case "TSFINDQS"
                mnuInvFindQuickSearch_Click(sender, e)
            Case "TSFINDDETAIL"
                mnuSchByDetail_Click(sender, e)
            Case "TSEDIT"
                mnuEditInvDetail_Click(sender, e)
        End Select
    End Sub
    ''' <summary>
    ''' PromptPost runs first. The search dialog starts from the displayed invoice and the current
    ''' cIndex. On OK, the chosen invoice comes from iInvoiceNum and the new index from iRetData, so
    ''' the next search reuses that index.
    ''' </summary>
    Private Sub mnuInvFindInvSch_Click(sender As Object, e As EventArgs) Handles mnuInvFindInvSch.Click
        ' Find Invoice
        PromptPost(sender, e)

        Dim iInvoice As Long = 0

        iInvoice = Val(lblInvoice.Text.ToString)

        Dim SchInvForm As New SchInv(iInvoice, cIndex.ToString)

        If SchInvForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            iInvoice = iInvoiceNum

            TInvoiceTable.Find("INVOICE:" & iInvoice, "INVOICE_INVOICE", False, False)

            cIndex = iRetData.ToString
            LoadInvRec()

        End If
        SchInvForm.Dispose()
        iInvoice = Nothing
    End Sub

#End Region

#Region "Payments (Receipts) Menu Items"

    ''' <summary>
    ''' Transactions can be viewed only for CLOSED invoices; for any other status the empty branch
    ''' does nothing.
    ''' </summary>
    Private Sub mnuPaymentAllTransactions_Click(sender As Object, e As EventArgs) Handles mnuPaymentAllTransactions.Click
        ' View all transactions against the invoice
        If lblVoid.Visible Then
            MsgBox("Void Invoice!", MsgBoxStyle.Critical, "Invoice Marked as Void")
            Exit Sub
        End If

        Dim invoice As Long = 0

        If ScrAccess(3, "W") Then
            If lblPosted.Text.ToString.Trim.ToUpper <> "CLOSED" Then

            Else
                invoice = Val(lblInvoice.Text.ToString)

                Dim PayDetail As New ViewReceipt(invoice)
                PayDetail.ShowDialog(Me)
                PayDetail.Dispose()
            End If
        Else
            MsgBox("Cannot Print Open Invoice!", MsgBoxStyle.Information, "Print Invoice Displayed")
        End If
        invoice = Nothing
    End Sub

#End Region

#Region "View Menu Options"

    ''' <summary>
    ''' Builds a mailto: URI from the trimmed link text and hands it to Process.Start.
    ''' </summary>
    Private Sub llEMail_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llEMail.LinkClicked
        Dim StrEMail As String = ""
        StrEMail = llEMail.Text.ToString.Trim
        Process.Start("mailto:" & StrEMail.ToString)
        StrEMail = Nothing
    End Sub

    ''' <summary>
    ''' Opens the invoice header dialog in VIEW mode for the displayed invoice, gated by
    ''' ScrAccess(3, "W").
    ''' </summary>
    Private Sub mnuViewInvoiceHeader_Click(sender As Object, e As EventArgs) Handles mnuViewInvoiceHeader.Click
        ' View Invoice Header
        Dim invoice As Long = 0

        If ScrAccess(3, "W") Then
            invoice = Val(lblInvoice.Text.ToString)
            Dim InvHdr As New InvHead(invoice, "VIEW")
            InvHdr.ShowDialog(Me)
            InvHdr.Dispose()
        End If
        invoice = Nothing
    End Sub

    ''' <summary>
    ''' Opens the detail dialog in VIEW mode with the same screen-access check as the header view.
    ''' </summary>
    Private Sub mnuViewDetail_Click(sender As Object, e As EventArgs) Handles mnuViewDetail.Click
        ' View Invoice Detail
        Dim Invoice As Long = 0

        If ScrAccess(3, "W") Then
            Invoice = Val(lblInvoice.Text.ToString)
            Dim InvDet As New FrmDet(Invoice, "VIEW")
            InvDet.ShowDialog(Me)
            InvDet.Dispose()
        End If
        Invoice = Nothing
    End Sub

    ''' <summary>
    ''' Customer viewing is gated by ScrAccess(2, "W"), unlike the invoice views, which use 3.
    ''' </summary>
    Private Sub mnuViewCustomerInformation_Click(sender As Object, e As EventArgs) Handles mnuViewCustomerInformation.Click
        Dim CustomerID As String = ""
        CustomerID = lblCust_ID.Text.ToString.Trim
        If ScrAccess(2, "W") Then
            Dim CustInfo As New CustEdit(CustomerID.ToString, False, "VIEW")
            CustInfo.ShowDialog(Me)
            CustInfo.Dispose()
        End If
        CustomerID = Nothing
    End Sub

    ''' <summary>
    ''' Shows the customer's outstanding balance only when access "VW" is granted and the customer
    ''' ID label is not blank.
    ''' </summary>
    Private Sub mnuPaymentCustomerTotalOutstanding_Click(sender As Object, e As EventArgs) Handles mnuPaymentCustomerTotalOutstanding.Click
        Dim CustomerID As String = ""
        If ScrAccess(3, "VW") Then
            CustomerID = lblCust_ID.Text.ToString.Trim
            If lblCust_ID.Text.ToString.Trim.Length > 0 Then
                Cursor.Current = Cursors.WaitCursor
                Dim DispBalU As New DispBal(CustomerID.ToString)
                DispBalU.ShowDialog(Me)
                DispBalU.Dispose()
                Cursor.Current = Cursors.Default
            End If
        End If
        CustomerID = Nothing
    End Sub
#End Region

#Region "Find Items Menu"

    Private Sub mnuInvFindSearchByDetail_Click(sender As Object, e As EventArgs) Handles mnuInvFindSearchByDetail.Click
        ' Search by Detail Record
        mnuSchByDetail_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Works like the invoice search, but the quick-search dialog takes only the invoice number and
    ''' cIndex is left unchanged.
    ''' </summary>
    Private Sub mnuInvFindQuickSearch_Click(sender As Object, e As EventArgs) Handles mnuInvFindQuickSearch.Click
        ' Quick Search
        PromptPost(sender, e)

        Dim invoice As Long = 0

        invoice = Val(lblInvoice.Text.ToString)

        Dim SchQForm As New SchQInv(invoice)

        If SchQForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            invoice = iInvoiceNum

            TInvoiceTable.Find("INVOICE:" & invoice, "INVOICE_INVOICE", False, False)

            LoadInvRec()
        End If
        SchQForm.Dispose()
        invoice = Nothing
    End Sub

#End Region

    ' Set Form Closing
    Private Sub FrmInv_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Clear variables, GC.
        cIndex = Nothing
        ' Resets the shared search index and start invoice so the next opening of the form starts
        ' fresh, then forces a collection with GC.Collect.
        nStartInv = 0
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Opens the payment dialog. The invoice must not be void, must not be OPEN, and its Status
    ''' column must read DUE. Status (DUE/PAID) is a separate column from InvStat (OPEN/CLOSED),
    ''' which the lblPosted checks reflect. If the header is not found, nothing happens.
    ''' </summary>
    Private Sub mnuPaymentPayInvoice_Click(sender As Object, e As EventArgs) Handles mnuPaymentPayInvoice.Click
        ' Pay Invoice Residual
        If lblVoid.Visible Then
            MsgBox("Void Invoice!", MsgBoxStyle.Critical, "Invoice Marked as Void")
            Exit Sub
        End If

        Dim invoice As Long = 0

        ' Check Invoice Status Code.  If Invoice is OPEN already then cannot use this menu option
        If lblPosted.Text.ToString.Trim.ToUpper = "OPEN" Then
            MsgBox("OPEN Invoice. Close and Post Invoice before Payment can be posted", MsgBoxStyle.Critical, "Invoice Payments")
            Exit Sub
        End If
        invoice = Val(lblInvoice.Text.ToString)
        If TInvoiceTable.Find("INVOICE:" & invoice, "INVOICE_INVOICE", False, False) Then
            If GetStrData(TInvoiceTable, "Status").ToString.Trim = "DUE" Then
                ' Payments need screen access level 4; the other invoice edits here use level 3.
                If ScrAccess(4, "W") Then
                    Dim PayInvoiceForm As New OnePay(invoice)

                    If PayInvoiceForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                        TInvoiceTable.Find("INVOICE:" & invoice, "INVOICE_INVOICE", False, False)

                        LoadInvRec()
                    End If
                    PayInvoiceForm.Dispose()
                End If
            Else
                MsgBox("Invoice Paid For", MsgBoxStyle.Critical, "Enter Invoice Receipts")
            End If
        End If
        invoice = Nothing

    End Sub

    ''' <summary>
    ''' Handling and shipping charges can be edited only on invoices that are not CLOSED. This is
    ''' the reverse of payments and bad debt, which require the invoice not to be OPEN.
    ''' </summary>
    Private Sub mnuHandShip_Click(sender As Object, e As EventArgs) Handles mnuHandShip.Click
        ' Handling and Shipping Charges
        Dim invoice As Long = 0

        If lblVoid.Visible Then
            MsgBox("Void Invoice - No Detail or Transactions", MsgBoxStyle.Critical, "Invoice Handling/Shipping Charges")
            Exit Sub
        End If
        ' Check Invoice Status Code.  If Invoice is CLOSED already then update not allowed.
        If lblPosted.Text.ToString.Trim.ToUpper = "CLOSED" Then
            MsgBox("Closed Invoice. Invoice Posted - Re-Open Invoice before and changes can be made", MsgBoxStyle.Critical, "Invoice Handling/Shipping Charges")
            Exit Sub
        End If
        invoice = Val(lblInvoice.Text.ToString)
        If TInvoiceTable.Find("INVOICE:" & invoice, "INVOICE_INVOICE", False, False) Then
            If ScrAccess(3, "W") Then
                Dim HandShipForm As New HandShip(invoice, "EDIT")

                If HandShipForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    TInvoiceTable.Find("INVOICE:" & invoice, "INVOICE_INVOICE", False, False)

                    LoadInvRec()
                End If
                HandShipForm.Dispose()
            End If
        End If
        invoice = Nothing
    End Sub

    ''' <summary>
    ''' Voids the invoice. It is refused if the invoice is already void, has a transaction of type
    ''' "P", "X" or "Y", or has Status PAID. Otherwise it deletes all of the invoice's transactions
    ''' and offset rows, marks the header CLOSED and Void, marks each detail row Void, recalculates
    ''' the customer's credit limit and reloads the screen.
    ''' </summary>
    Private Sub mnuStatusVoid_Click(sender As Object, e As EventArgs) Handles mnuStatusVoid.Click
        ' Void Invoice
        If lblVoid.Visible Then
            MsgBox("Void Invoice", MsgBoxStyle.Critical, "Invoice already marked as VOID")
            Exit Sub
        End If

        Dim invoice As Long = 0
        Dim CustomerID As String = ""

        ' Check Transactions Posted for the invoice.  If Invoice is PAID already then Void Invoice option not allowed.
        If ScrAccess(3, "W") Then
            invoice = Val(lblInvoice.Text.ToString)

            ' BadINV stays True unless a P, X or Y transaction is found; False blocks the void.
            Dim BadINV As Boolean = True
            If TInvoiceTable.Find("INVOICE:" & invoice, "INVOICE_INVOICE", False, False) Then
                ' The customer ID is read from the header now for the UpdateCreditLimit call made
                ' after all rows are changed.
                CustomerID = GetStrData(TInvoiceTable, "Cust_Id").ToString

                TTransTable.ActiveIndex = "TRANS_INVOICE"
                If TTransTable.Find("INVOICE:" & invoice, "TRANS_INVOICE", False, False) Then
                    Do While GetInt64Data(TTransTable, "Invoice") = invoice And Not TTransTable.EndOfTable
                        If GetStrData(TTransTable, "TransType") = "P" Or
                                GetStrData(TTransTable, "TransType") = "X" Or
                                GetStrData(TTransTable, "TransType") = "Y" Then
                            BadINV = False
                            Exit Do
                        Else
                            TTransTable.Next()
                        End If
                    Loop
                End If
                ' Either condition blocks the void on its own; a PAID status with no transactions
                ' at all is still refused.
                If Not BadINV _
                    Or GetStrData(TInvoiceTable, "Status").ToString.Trim = "PAID" Then
                    MsgBox("Payment on file againt this Invoice.  Reverse the Payment against this Invoice before Invoice can be marked as Void", MsgBoxStyle.Critical, "VOID Invoice")
                    Exit Sub
                End If
                ' The header is locked before the confirmation prompt, so answering No must unlock
                ' it before returning.
                If Not LockRecord(TInvoiceTable, "Invoice Header Record") Then
                    MsgBox("Invoice Record locked by another user. Cannot VOID Invoice", MsgBoxStyle.Critical, "VOID Invoice")
                    Exit Sub
                End If
                Dim AnsMsg As MsgBoxResult = MsgBox("VOID Displayed Invoice?", MsgBoxStyle.YesNo, "VOID Invoice Displayed")
                If AnsMsg = MsgBoxResult.No Then
                    TInvoiceTable.Unlock(TInvoiceTable.CurrentRow.RowId)
                    Exit Sub
                End If
                Cursor.Current = Cursors.WaitCursor

                Dim NewInvoice As Boolean = True
                Dim TransNo As Long = 0
                Dim TransFound As Boolean = False

                TTransTable.ActiveIndex = "TRANS_INVOICE"
                ' NewInvoice only serves as the loop flag. The loop ends by Exit Do when Find
                ' finds no more transactions, or by Exit Sub when a transaction cannot be locked.
                Do While NewInvoice = True

                    If TTransTable.Find("INVOICE:" & invoice, "TRANS_INVOICE", False, False) Then
                        If LockRecord(TTransTable, "A/R Transactions record") Then
                            TransNo = GetInt64Data(TTransTable, "TransNo")
                            ' Here the transaction row is deleted and unlocked first, and its
                            ' offset rows are removed afterwards using the TransNo saved just
                            ' before.
                            TTransTable.Delete()
                            TTransTable.Post()
                            TTransTable.Unlock(TTransTable.CurrentRow.RowId)

                            TOffSetTable.ActiveIndex = "OFFSET_TRANSNO"
                            TransFound = True
                            Do While TransFound
                                If TOffSetTable.Find("TRANSNO:" & TransNo, "OFFSET_TRANSNO", False, False) Then
                                    If LockRecord(TOffSetTable, "A/R Offset Transactions record") Then
                                        TOffSetTable.Delete()
                                        TOffSetTable.Post()
                                        TOffSetTable.Unlock(TOffSetTable.CurrentRow.RowId)
                                    Else
                                        ' An offset row that cannot be locked ends only the offset
                                        ' loop for this TransNo; the outer loop moves on to the
                                        ' invoice's next transaction.
                                        TransFound = False
                                        Exit Do
                                    End If
                                Else
                                    TransFound = False
                                    Exit Do
                                End If
                            Loop
                        Else
                            TInvoiceTable.Unlock(TInvoiceTable.CurrentRow.RowId)
                            Cursor.Current = Cursors.Default
                            Exit Sub
                        End If
                    Else
                        Exit Do
                    End If
                Loop
                ' Still under the header lock taken before the prompt, the invoice is closed and
                ' flagged Void in one Post, then unlocked.
                TInvoiceTable.PutString("InvStat", "CLOSED")
                TInvoiceTable.PutBoolean("Void", True)
                TInvoiceTable.Post()
                TInvoiceTable.Unlock(TInvoiceTable.CurrentRow.RowId)

                ' Detail rows are updated, not deleted, so the loop advances with Next. A row that
                ' cannot be locked is skipped rather than stopping the void.
                TInvDetTable.ActiveIndex = "INVDET_INVOICE"
                'Mark Void all invoice detail
                If TInvDetTable.Find("INVOICE:" & invoice, "INVDET_INVOICE", False, False) Then
                    Do While GetInt64Data(TInvDetTable, "Invoice") = invoice And Not TInvDetTable.EndOfTable
                        If LockRecord(TInvDetTable, "Invoice Detail record") Then
                            TInvDetTable.PutBoolean("Void", True)
                            TInvDetTable.Post()
                            TInvDetTable.Unlock(TInvDetTable.CurrentRow.RowId)
                        End If
                        TInvDetTable.Next()
                    Loop
                End If
                ' Update CreditLimit.
                UpdateCreditLimit(CustomerID.ToString)

                ' Re-positions the invoice table on the voided invoice before LoadInvRec refreshes
                ' the screen.
                TInvoiceTable.Find("INVOICE:" & invoice, "INVOICE_INVOICE", False, False)

                LoadInvRec()
                ' Reset local variables
                NewInvoice = False
                TransFound = False
            End If
        End If
        invoice = Nothing
        CustomerID = Nothing

    End Sub

    ''' <summary>
    ''' Opens the bad debt dialog for a closed, non-void invoice whose OutStand balance is not
    ''' exactly 0. The OutStand check applies only when the header row is found; if Find fails, the
    ''' dialog still opens for the invoice number.
    ''' </summary>
    Private Sub mnuStatusBD_Click(sender As Object, e As EventArgs) Handles mnuStatusBD.Click
        ' Mark Invoice Balance as Bad Debt.
        Dim invoice As Long = 0

        If lblVoid.Visible Then
            MsgBox("Void Invoice - No Detail", MsgBoxStyle.Critical, "Mark/Remove Invoice as Bad Debt")
            Exit Sub
        End If
        ' Check Invoice Status Code.  If Invoice is OPEN then update not allowed.
        If lblPosted.Text.ToString.Trim.ToUpper = "OPEN" Then
            MsgBox("OPEN Invoice. Close and Post Invoice before Invoice can be marked as Bad Debt", MsgBoxStyle.Critical, "Mark/Remove Invoice as Bad Debt")
            Exit Sub
        End If

        invoice = Val(lblInvoice.Text.ToString)
        If TInvoiceTable.Find("INVOICE:" & invoice, "INVOICE_INVOICE", False, False) Then
            If GetDoubleData(TInvoiceTable, "OutStand") = 0 Then
                MsgBox("Paid Invoice. Cannot Mark Paid Invoice as Bad Debt", MsgBoxStyle.Information, "Mark/Remove Invoice as Bad Debt")
                Exit Sub
            End If
        End If
        If ScrAccess(3, "W") Then
            Dim BadDebtForm As New BadDebt(invoice)

            ' Only an OK result re-finds the invoice and reloads the form; cancelling leaves the
            ' display as it was.
            If BadDebtForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                TInvoiceTable.Find("INVOICE:" & invoice, "INVOICE_INVOICE", False, False)

                LoadInvRec()
            End If
            BadDebtForm.Dispose()
        End If
        invoice = Nothing
    End Sub

End Class
