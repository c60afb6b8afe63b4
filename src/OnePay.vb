''' <summary>
''' Takes a payment on one customer invoice. On load it reads the invoice header for the customer
''' code and billing name, sums the invoice's transaction totals into the amount owing, and offers
''' that amount. Posting checks the amount against that owing figure and locks the invoice header.
''' It then writes a receipt row, a transaction row and an offset row that share one new transaction
''' number. Last, it updates the header's paid amount, outstanding amount and status. Posting relies
''' on cCustCode and nOwing as Load set them. The dialog returns OK after a post and No on cancel.
''' </summary>
Public Class OnePay

    ''' <summary>
    ''' Invoice number from the constructor; every lookup uses it and every posted row carries it.
    ''' </summary>
    Dim nInvoice As Long
    ''' <summary>
    ''' Trimmed, upper-cased Cust_Id from the invoice header; it stays Nothing if Load does not find
    ''' the header.
    ''' </summary>
    Dim cCustCode As String
    ''' <summary>
    ''' Balance computed once in Load; btnPost refuses any amount above it and does not recompute
    ''' it.
    ''' </summary>
    Dim nOwing As Double

    Public Sub New(ByVal nInv As Long)
        InitializeComponent()
        nInvoice = nInv
    End Sub

    Private Sub OnePay_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtPaidBy, "Enter Name payment received from")
        ToolTip.SetToolTip(CmbPayType, "Select Type of Payment received")
        ToolTip.SetToolTip(txtNotes, "Enter comments regarding this payment")
        ToolTip.SetToolTip(C1DChequeDate, "Enter Date on the Cheque")
        ToolTip.SetToolTip(txtCheqNo, "Enter Cheque or Payment reference #")
        ToolTip.SetToolTip(C1DTransDate, "Enter Date of Transaction / Payment Date")
        ToolTip.SetToolTip(C1NAmount, "Enter Payment Amount")
        ToolTip.SetToolTip(btnPost, "Save and Post Payment entered")
        ToolTip.SetToolTip(btnCancel, "Cancel and Exit")
        txtCheqNo.CharacterCasing = CharacterCasing.Upper
        C1DTransDate.Value = Now.Date
        C1DChequeDate.Value = Now.Date

        ' Payment types as PayInv.LoadPayType lists them, CHEQUE preselected.
        SysVar.TPayTypeTable.ActiveIndex = "PAYTYPE_PAYTYPE"
        SysVar.TPayTypeTable.First()
        While SysVar.TPayTypeTable.EndOfTable = False
            CmbPayType.Items.Add(DBFOpen.GetStrData(SysVar.TPayTypeTable, "PayType").ToString)
            ' The match ignores case and surrounding spaces. If several types match, the last one
            ' stays selected. If none match, no type is preselected.
            If DBFOpen.GetStrData(SysVar.TPayTypeTable, "PayType").Trim.ToUpper = "CHEQUE" Then CmbPayType.SelectedIndex = CmbPayType.Items.Count - 1
            SysVar.TPayTypeTable.Next()
        End While

        If SysVar.TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False) Then
            cCustCode = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").Trim.ToUpper
            txtPaidBy.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "BName").Trim
            lblInvoice.Text = nInvoice & "   " & cCustCode & "   " & txtPaidBy.Text
        End If

        ' The amount owing is the sum of the invoice's I, P, X and Y transactions, as PayInv counts it.
        nOwing = 0
        SysVar.TTransTable.ActiveIndex = "TRANS_INVOICE"
        If SysVar.TTransTable.Find("INVOICE:" & nInvoice, "TRANS_INVOICE", False, False) Then
            ' The loop stops at the first row of another invoice or at the end of the table, so it
            ' relies on TRANS_INVOICE keeping one invoice's rows together. Example: I 113.00 plus
            ' P -50.00 gives 63.00. Rounding at each step keeps floating-point drift from building
            ' up.
            Do While DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice") = nInvoice And Not SysVar.TTransTable.EndOfTable
                If InStr("IPXY", DBFOpen.GetStrData(SysVar.TTransTable, "TransType"), CompareMethod.Text) > 0 Then
                    nOwing = Math.Round(nOwing + DBFOpen.GetDoubleData(SysVar.TTransTable, "Total"), 2)
                End If
                SysVar.TTransTable.Next()
            Loop
        End If
        lblOutStand.Text = Format(nOwing, "$###,###,##0.00")
        ' Proposes the full balance; the user may lower it for a part payment.
        C1NAmount.Value = nOwing
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub OnePay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.No
    End Sub

    ''' <summary>
    ''' Posts the payment as PayInv.btnPost_Click does for one invoice: a RECEIPTS row, a TRANS 'P'
    ''' row of minus the amount, an OFFSET 'PAY' row, and the invoice's paid amount and status.
    ''' </summary>
    Private Sub btnPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPost.Click
        ' Rounded before both checks, so 63.004 becomes 63.00 and passes against an owing of
        ' 63.00.
        Dim nAmount As Double = Math.Round(CDbl(C1NAmount.Value), 2)
        If nAmount <= 0 Then
            MsgBox("No Payment Amount entered! Please Enter amount of Payment", MsgBoxStyle.Critical, "Total Payment Amount")
            Exit Sub
        End If
        If nAmount > nOwing Then
            MsgBox("Amount Entered greater then Amount Outstanding!", MsgBoxStyle.Critical, "Amount Entered Validation")
            Exit Sub
        End If
        If MsgBox("Post Payment Entered?", MsgBoxStyle.YesNo, "Post Payment") = MsgBoxResult.No Then Exit Sub
        ' If the header cannot be locked, nothing has been written yet and the cursor is still
        ' unchanged.
        If DBFOpen.LockRows(SysVar.TInvoiceTable, "INVOICE_INVOICE", New List(Of String) From {"INVOICE:" & nInvoice}, "Invoice Header Record") = False Then Exit Sub
        Cursor.Current = Cursors.WaitCursor

        Dim dTrans As Date = If(C1DTransDate.ValueIsDbNull, Now.Date, CDate(C1DTransDate.Value))
        Dim dCheq As Date = If(C1DChequeDate.ValueIsDbNull, Now.Date, CDate(C1DChequeDate.Value))
        Dim cPayType As String = CmbPayType.Text.ToString.ToUpper
        ' One number links the receipt, transaction and offset rows, and PrPayRec receives it to
        ' print the receipt.
        Dim nPayNUM As Long = SysFunc.ReturnNextTransNo()

        Dim R = SysVar.TReceiptsTable
        R.Insert()
        R.PutString("TransType", "P")
        R.PutString("Cust_Id", cCustCode)
        R.PutDateTime("TransDate", dTrans)
        R.PutDateTime("CheqDate", dCheq)
        R.PutString("PayType", cPayType)
        R.PutInt64("TransNo", nPayNUM)
        R.PutString("CheqNo", txtCheqNo.Text.Trim.ToUpper)
        R.PutString("Notes", txtNotes.Text.Trim)
        R.PutString("PaidBy", txtPaidBy.Text.Trim)
        R.PutDouble("Amount", nAmount)
        R.PutString("CustName", SysFunc.GetCustomerName(cCustCode).Trim)
        R.Post()
        ' Each new row is posted first and then unlocked by its own row id.
        R.Unlock(R.CurrentRow.RowId)

        Dim T = SysVar.TTransTable
        T.Insert()
        T.PutString("Cust_Id", cCustCode)
        T.PutInt64("TransNo", nPayNUM)
        T.PutString("TransType", "P")
        T.PutDateTime("TransDate", dTrans)
        T.PutInt64("Invoice", nInvoice)
        T.PutDouble("Gst", 0)
        T.PutDouble("Pst", 0)
        T.PutDouble("OtherTax1", 0)
        ' Negative, so the sum in Load drops by the payment. With 63.00 owing, a payment of 63.00
        ' adds -63.00 and brings the sum to 0.
        T.PutDouble("Total", -nAmount)
        T.PutString("PayType", cPayType)
        T.PutString("CheqNo", txtCheqNo.Text.Trim.ToUpper)
        T.PutDateTime("CheqDate", dCheq)
        T.PutString("Notes", txtNotes.Text.Trim)
        T.Post()
        T.Unlock(T.CurrentRow.RowId)

        Dim O = SysVar.TOffSetTable
        O.Insert()
        O.PutString("Cust_ID", cCustCode)
        O.PutInt64("TransNo", nPayNUM)
        O.PutString("TransType", "P")
        O.PutDateTime("TransDate", dTrans)
        O.PutInt64("Invoice", nInvoice)
        O.PutDouble("Amount", nAmount)
        O.PutBoolean("Posted", False)
        O.PutString("LineType", "PAY")
        O.Post()
        O.Unlock(O.CurrentRow.RowId)

        Dim I = SysVar.TInvoiceTable
        ' The header is found again to reposition on it. If this find or lock fails, the header is
        ' left as it was, while the three rows above are already posted.
        If I.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False) AndAlso DBFOpen.LockRecord(I, "Invoice Header Record") Then
            Dim nPaid As Double = Math.Round(DBFOpen.GetDoubleData(I, "Amt_Paid") + nAmount, 2)
            Dim nTotal As Double = DBFOpen.GetDoubleData(I, "Total")
            ' Within 5 cents of the total counts as paid in full, as in PayInv.
            If nTotal - nPaid <= 0.05 Then
                I.PutDouble("Amt_Paid", nTotal)
                I.PutDouble("OutStand", 0)
                I.PutString("Status", "PAID")
                ' PrBadDebt's recovered list filters on BDPaid, so it has to be set here when a
                ' bad debt is settled.
                If DBFOpen.GetBooleanData(I, "BadDebt") Then I.PutDateTime("BDPaid", dTrans)
            Else
                I.PutDouble("Amt_Paid", nPaid)
                I.PutDouble("OutStand", Math.Round(nTotal - nPaid, 2))
                I.PutString("Status", "DUE")
            End If
            I.PutDateTime("DatePaid", Now.Date)
            I.Post()
            I.Unlock(I.CurrentRow.RowId)
        End If

        ' Runs after all rows are written, so it sees the new payment.
        SysFunc.UpdateCreditLimit(cCustCode)
        Cursor.Current = Cursors.Default

        If MsgBox("Print Payment Receipt?", MsgBoxStyle.YesNo, "Print Receipt") = MsgBoxResult.Yes Then
            Dim Prints As New PrPayRec(nPayNUM)
            Prints.ShowDialog(Me)
            Prints.Dispose()
        End If
        ' OK is set only after the full post, whatever the answer about printing.
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
