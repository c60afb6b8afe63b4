''' <summary>
''' Lists the payments received from one customer and lets the user view or reverse the highlighted
''' one. Validating the customer code looks the customer up, shows its company name and fills the
''' grid through LoadData, whose first column, TRANSNO, is what View and Reverse read from the
''' highlighted row. Reversing goes through four tables in a fixed order: the receipt is found and
''' locked first, then its A/R transaction rows are removed one by one with each invoice header
''' adjusted, then its offset rows, and last the receipt itself. After that
''' SysFunc.UpdateCreditLimit runs for the customer and the grid is reloaded.
''' </summary>
Public Class Reverse

    Private Sub LookCustomer()
        Call New LookCust(txtSchCustCode.Text, "CUSTID").Pick(txtSchCustCode)
    End Sub

    ''' <summary>
    ''' Lists the customer's receipts, newest first. A blank code lists the receipts of cash-sale
    ''' invoices, which have no customer.
    ''' </summary>
    Private Sub LoadData()
        ' The trimmed, upper-cased code goes through FillInSpace with width 20, as the customer
        ' Find in txtSchCustCode_Validating does, so @P is compared with CUST_ID in the same form.
        ' TRANSNO must stay the first column, since btnView_Click and btnReverse_Click read column
        ' 0 of the highlighted row as the transaction number.
        LookCust.FillGrid(DbGRec, "SELECT TRANSNO, TRANSDATE, PAYTYPE, CHEQNO, CHEQDATE, PAIDBY, AMOUNT, NOTES FROM RECEIPTS WHERE CUST_ID = @P ORDER BY TRANSNO DESC", "RECEIPTS",
                          "Invoice Receipts", SysFunc.FillInSpace(txtSchCustCode.Text.Trim.ToUpper, 20))
    End Sub

    Private Sub Reverse_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnExit, "Close and Exit Reverse Payments Received screen")
        ToolTip.SetToolTip(btnView, "Detail List of Invoices Paid by Highlighted Payment")
        ToolTip.SetToolTip(btnReverse, "Reverse Highlighted Payment - This will reverse payment on all Invoices Paid by this Payment")
        ToolTip.SetToolTip(txtSchCustCode, "Enter Customer Code or Press F5 or Double click to browse customer file. Customer Payment to Reverse")
        txtSchCustCode.CharacterCasing = CharacterCasing.Upper
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub Reverse_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter is swallowed and sent on as Tab, so it moves focus to the next control; leaving
        ' the code box this way fires its Validating handler and the grid reload.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Close()
    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        ' Nothing happens unless a row is highlighted, that is, unless Bookmark is not negative.
        If DbGRec.Bookmark < 0 Then Exit Sub
        Dim View As New VPayDet(CLng(DbGRec(DbGRec.Bookmark, 0)))
        View.ShowDialog(Me)
        ' ShowDialog does not dispose the form when it closes, so it is disposed here.
        View.Dispose()
    End Sub

    ''' <summary>
    ''' Deletes the payment's TRANS 'P' rows, giving each amount back to its invoice, then its
    ''' OFFSET rows and the RECEIPTS row, and updates the customer balance.
    ''' </summary>
    Private Sub btnReverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReverse.Click
        ' With no highlighted row, or when the user answers No, no record is touched.
        If DbGRec.Bookmark < 0 Then Exit Sub
        If MsgBox("Are you Sure you want to reverse the highlighted payment?", MsgBoxStyle.YesNo, "Reverse Payment Received") = MsgBoxResult.No Then Exit Sub
        Dim nTrans As Long = CLng(DbGRec(DbGRec.Bookmark, 0))
        Dim R = SysVar.TReceiptsTable
        ' If the receipt cannot be found or locked, the handler ends before any record changes;
        ' the lock taken here is held until the receipt is deleted at the end.
        If Not R.Find("TRANSNO:" & nTrans, "RECEIPTS_TRANSNO", False, False) Then Exit Sub
        If Not DBFOpen.LockRecord(R, "Invoice Receipts Record") Then Exit Sub
        Cursor.Current = Cursors.WaitCursor
        ' The customer code is read now because the receipt row is gone by the time
        ' SysFunc.UpdateCreditLimit needs it.
        Dim cCust As String = DBFOpen.GetStrData(R, "Cust_Id")

        Dim T = SysVar.TTransTable
        Dim I = SysVar.TInvoiceTable
        ' Each pass finds the first remaining TRANS row with this transaction number and deletes
        ' it, so the loop ends when none is left or a row cannot be locked.
        Do While T.Find("TRANSNO:" & nTrans, "TRANS_TRANSNO", False, False) AndAlso DBFOpen.LockRecord(T, "A/R Transaction Record")
            ' The invoice number and amount are read before the delete, since the row is gone
            ' afterwards.
            Dim nInv As Long = DBFOpen.GetInt64Data(T, "Invoice")
            Dim nAmt As Double = DBFOpen.GetDoubleData(T, "Total")
            T.Delete()
            T.Post()
            T.Unlock(T.CurrentRow.RowId)
            If I.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False) AndAlso DBFOpen.LockRecord(I, "Invoice Header Record") Then
                ' The row's Total is added to Amt_Paid, rounded to cents and floored at zero:
                ' Amt_Paid 150.00 with a Total of -100.00 gives 50.00, and on an invoice total of
                ' 200.00 OutStand becomes 150.00.
                Dim nPaid As Double = Math.Max(0, Math.Round(DBFOpen.GetDoubleData(I, "Amt_Paid") + nAmt, 2))
                I.PutDouble("Amt_Paid", nPaid)
                I.PutDouble("OutStand", Math.Round(DBFOpen.GetDoubleData(I, "Total") - nPaid, 2))
                ' Whatever stays paid, the invoice goes back to DUE and BDPaid is cleared;
                ' DatePaid is cleared only when nothing is left paid.
                I.PutString("Status", "DUE")
                I.PutNull("BDPaid")
                If nPaid = 0 Then I.PutNull("DatePaid")
                I.Post()
                I.Unlock(I.CurrentRow.RowId)
            End If
        Loop

        ' Offset rows are removed with the same find-first-and-delete loop as the TRANS rows.
        Do While SysVar.TOffSetTable.Find("TRANSNO:" & nTrans, "OFFSET_TRANSNO", False, False) AndAlso DBFOpen.LockRecord(SysVar.TOffSetTable, "A/R Offset Transactions record")
            SysVar.TOffSetTable.Delete()
            SysVar.TOffSetTable.Post()
            SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)
        Loop

        ' The receipt is found again so it is the current row of R when it is deleted.
        R.Find("TRANSNO:" & nTrans, "RECEIPTS_TRANSNO", False, False)
        R.Delete()
        R.Post()
        R.Unlock(R.CurrentRow.RowId)
        ' This runs only after every row of the payment has been removed.
        SysFunc.UpdateCreditLimit(cCust)
        Cursor.Current = Cursors.Default
        MsgBox("Payment Reversed", MsgBoxStyle.OkOnly, "Reverse Highlighted Payment")
        LoadData()
    End Sub

    Private Sub txtSchCustCode_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSchCustCode.DoubleClick
        LookCustomer()
    End Sub

    Private Sub txtSchCustCode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSchCustCode.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If
    End Sub

    Private Sub txtSchCustCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchCustCode.Validating
        ' A blank code skips the lookup and goes straight to LoadData, which then lists the
        ' cash-sale receipts.
        Dim cCust As String = txtSchCustCode.Text.ToString.ToUpper.Trim
        lblCustName.ResetText()
        If cCust.Length > 0 Then
            If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cCust, 20)), "CUSTOMER_CUSTID", False, False) Then
                lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                ' An unknown code keeps focus in the box and leaves the grid unreloaded, with the
                ' name label already cleared.
                e.Cancel = True
                Exit Sub
            End If
        End If
        LoadData()
    End Sub

End Class
