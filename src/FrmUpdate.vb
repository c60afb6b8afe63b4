' Runs a one-time upgrade of the customer, transaction, receipts, invoice-detail, invoice and
' offset tables held in SysVar, reading fields through DBFOpen helpers and looking up numbers,
' names and balances through SysFunc. The upgrade button runs UpdateDataFiles and then SecUpdate.
' That order matters: SecUpdate flips the sign of payment ("P") transaction totals and payment
' offset amounts, including the offset rows UpdateDataFiles has just inserted. Each record edit
' follows the same sequence: lock, put fields, Post, then Unlock by the current row id. A record
' that fails to lock is skipped, with no retry. Each pass resets a counter and shows its progress
' in lblMsg.
#Region " Imports "
Imports VB = Microsoft.VisualBasic
#End Region

#Region " FrmUpdate "
''' <summary>
''' Holds no fields of its own; all the data it changes lives in the shared tables on SysVar, whose
''' active index and current row each pass moves.
''' </summary>
Public Class FrmUpdate

#Region " Form Code "

    Private Sub FrmUpdate_FormClosing( _
                sender As Object, _
                e As System.Windows.Forms.FormClosingEventArgs _
            ) Handles Me.FormClosing

        ' Forces a garbage collection as the form closes; this does not touch table state, so
        ' closing mid-upgrade leaves records as the passes left them.
        System.GC.Collect()

    End Sub

    Private Sub FrmUpdate_KeyDown( _
                sender As Object, _
                e As System.Windows.Forms.KeyEventArgs _
             ) Handles Me.KeyDown

        ' Turns Enter into Tab so the user moves between controls with Enter. Marking the key
        ' handled keeps Enter from being processed further, and SendKeys queues a Tab keystroke
        ' for the focused control.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If

    End Sub

    Private Sub FrmUpdate_Load( _
                sender As System.Object, _
                e As System.EventArgs _
            ) Handles MyBase.Load

        ToolTip.SetToolTip(btnUpGrade, "Upgrade Data files from previous version")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Upgrade Data files Screen")

        ' Restores the default cursor in case a wait cursor was still showing when the form
        ' finished loading.
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub BtnExit_Click( _
                sender As System.Object, _
                e As System.EventArgs _
            ) Handles BtnExit.Click

        Me.Close()

    End Sub


    ''' <summary>
    ''' Runs both upgrade passes synchronously on the UI thread, so the form does not respond to
    ''' input until they finish; lblMsg.Refresh inside the loops is what keeps the counter visible
    ''' meanwhile.
    ''' </summary>
    Private Sub btnUpGrade_Click( _
                sender As Object, _
                e As System.EventArgs _
            ) Handles btnUpGrade.Click

        ' UpdateDataFiles has to run first: it inserts PAY offset rows using the payment totals as
        ' they stand, and SecUpdate then negates both the totals and those offsets.
        UpdateDataFiles()
        SecUpdate()

        ' Leaves the upgrade button disabled after a run. SecUpdate negates values, so a second
        ' run would flip payment totals back to their earlier sign.
        btnUpGrade.Enabled = False
        BtnExit.Enabled = True

    End Sub


    ''' <summary>
    ''' Negates the Total of every payment transaction and the Amount of every payment offset row.
    ''' Worked example: a payment with Total 50 gets a PAY offset of -50 in UpdateDataFiles; here
    ''' the Total becomes -50 and the offset becomes 50. Each run toggles the sign again.
    ''' </summary>
    Private Sub SecUpdate()

        Dim zTotal As Double = 0

        ' Setting the index and calling First restarts the scan from the lowest transaction
        ' number, whatever position earlier passes left the table in.
        SysVar.TTransTable.ActiveIndex = "TRANS_TRANSNO"
        SysVar.TTransTable.First()

        Do While Not SysVar.TTransTable.EndOfTable
            If DBFOpen.GetStrData(SysVar.TTransTable, "TRANSTYPE").ToString = "P" Then
                ' Rows that cannot be locked keep their original sign, so after a partial lock
                ' failure some payment totals are flipped and others are not.
                If DBFOpen.LockRecord(SysVar.TTransTable, "Trans Record") Then
                    zTotal = DBFOpen.GetDoubleData(SysVar.TTransTable, "Total") * -1
                    SysVar.TTransTable.PutDouble("Total", zTotal)
                    SysVar.TTransTable.Post()
                    SysVar.TTransTable.Unlock(SysVar.TTransTable.CurrentRow.RowId)
                End If
            End If
            ' Next sits outside both Ifs so the scan always advances, including past non-payment
            ' rows and rows that failed to lock.
            SysVar.TTransTable.Next()
        Loop

        ' Payment offsets include the PAY rows inserted by UpdateDataFiles and any "P" offset rows
        ' already present; all of them are negated alike.
        SysVar.TOffSetTable.ActiveIndex = "OFFSET_TRANSNO"
        SysVar.TOffSetTable.First()

        Do While Not SysVar.TOffSetTable.EndOfTable
            If DBFOpen.GetStrData(SysVar.TOffSetTable, "TRANSTYPE").ToString = "P" Then
                If DBFOpen.LockRecord(SysVar.TOffSetTable, "Trans Record") Then
                    zTotal = DBFOpen.GetDoubleData(SysVar.TOffSetTable, "Amount") * -1
                    SysVar.TOffSetTable.PutDouble("Amount", zTotal)
                    SysVar.TOffSetTable.Post()
                    SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)
                End If
            End If
            SysVar.TOffSetTable.Next()
        Loop
        ' Appears after the "Upgrade Complete" box from UpdateDataFiles, because this pass runs
        ' second.
        MsgBox("Done")

    End Sub

    ''' <summary>
    ''' Runs the upgrade as a series of passes over whole tables, each started with ActiveIndex and
    ''' First. Later passes depend on earlier ones: detail ids and dates are set before invoices are
    ''' summed, invoice postings are inserted before payment offsets, and customer balances are
    ''' recomputed last.
    ''' </summary>
    Private Sub UpdateDataFiles()

        Dim zPrinted As Integer = 0
        ' Starts detail ids at 1; only detail rows that are actually written consume an id.
        Dim zInvDetId As Long = 1
        Dim zInvoice As Long = 0
        Dim zSubTot As Double = 0
        Dim zTaxTotal As Double = 0
        Dim zTotal1 As Double = 0
        Dim zGst As Double = 0
        Dim zPst As Double = 0
        Dim zOtherTax As Double = 0
        Dim zTransNo As Long = 0
        ' Acts as a switch for the block below. The If treats any non-zero Integer as True, so
        ' with 1 every pass runs; with 0 only the payment-transaction pass and the
        ' customer-balance pass would run.
        Dim zDo As Integer = 1

        ' Both buttons are disabled here. The click handler re-enables only the exit button after
        ' SecUpdate, so the upgrade cannot be started twice.
        btnUpGrade.Enabled = False
        BtnExit.Enabled = False

        If zDo Then

            '***********************************
            'Customer file update 
            '***********************************
            SysVar.TCustomerTable.ActiveIndex = "CUSTOMER_CUSTID"
            ' Resets every lockable customer to active, with 15 due days and a zero discount,
            ' credit limit and balance. The balance is filled in again by the last pass, once all
            ' postings exist.
            SysVar.TCustomerTable.First()

            Do While Not SysVar.TCustomerTable.EndOfTable
                If DBFOpen.LockRecord(SysVar.TCustomerTable, "Customer File") = True Then

                    SysVar.TCustomerTable.PutBoolean("ChgPst", False)
                    SysVar.TCustomerTable.PutBoolean("Active", True)
                    SysVar.TCustomerTable.PutDouble("DueDays", 15)
                    SysVar.TCustomerTable.PutDouble("Discount", 0)
                    SysVar.TCustomerTable.PutDouble("CrLimit", 0)
                    SysVar.TCustomerTable.PutDouble("Balance", 0)
                    SysVar.TCustomerTable.Post()
                    SysVar.TCustomerTable.Unlock(SysVar.TCustomerTable.CurrentRow.RowId)

                    zPrinted = zPrinted + 1
                    lblMsg.Text = "Number of Customer Records Upgraded: " & zPrinted
                    lblMsg.Refresh()

                End If
                SysVar.TCustomerTable.Next()
            Loop

            '***********************************
            'Receipts Transaction File file update 
            '***********************************
            zPrinted = 0
            ' Walks receipts in transaction-number order and finds the transaction with the same
            ' number, using a key string such as "TRANSNO:" followed by the number. Receipts with
            ' no matching transaction are passed over.
            SysVar.TReceiptsTable.ActiveIndex = "RECEIPTS_TRANSNO"
            SysVar.TReceiptsTable.First()

            Do While Not SysVar.TReceiptsTable.EndOfTable
                zTransNo = DBFOpen.GetInt64Data(SysVar.TReceiptsTable, "TransNo")
                ' Find moves the current row of the transaction table, so the lock and puts that
                ' follow act on the matched transaction.
                If SysVar.TTransTable.Find("TRANSNO:" & zTransNo, "TRANS_TRANSNO", False, False) Then

                    If DBFOpen.LockRecord(SysVar.TTransTable, "Trans File") = True Then
                        SysVar.TTransTable.PutString("Cust_Id", DBFOpen.GetStrData(SysVar.TReceiptsTable, "Cust_Id").ToString)

                        ' A null cheque date on the receipt leaves the transaction's existing
                        ' CheqDate unchanged rather than clearing it.
                        If Not SysVar.TReceiptsTable.Get("CheqDate").IsNull Then
                            SysVar.TTransTable.PutDateTime("CheqDate", SysVar.TReceiptsTable.Get("CheqDate").Value)
                        End If

                        SysVar.TTransTable.PutString("CheqNo", DBFOpen.GetStrData(SysVar.TReceiptsTable, "CheqNo").ToString)
                        SysVar.TTransTable.PutString("Notes", DBFOpen.GetStrData(SysVar.TReceiptsTable, "Notes").ToString)
                        ' OtherTax1 is zeroed whether or not the linked invoice is found. PST and
                        ' GST are copied from the invoice header only when it is found; otherwise
                        ' they keep their current values.
                        SysVar.TTransTable.PutDouble("OtherTax1", 0)

                        zInvoice = DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice")
                        If SysVar.TInvoiceTable.Find("INVOICE:" & zInvoice, "INVOICE_INVOICE", False, False) Then
                            SysVar.TTransTable.PutDouble("OtherTax1", 0)
                            zPst = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "PST")
                            SysVar.TTransTable.PutDouble("Pst", zPst)
                            zGst = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "GST")
                            SysVar.TTransTable.PutDouble("Gst", zGst)
                        End If
                        SysVar.TTransTable.Post()
                        SysVar.TTransTable.Unlock(SysVar.TTransTable.CurrentRow.RowId)

                        zPrinted = zPrinted + 1
                        lblMsg.Text = "Number of Trans Records Upgraded: " & zPrinted
                        lblMsg.Refresh()

                    End If
                End If
                SysVar.TReceiptsTable.Next()
            Loop

            '***********************************
            'InvDet file Add file 
            '***********************************
            zPrinted = 0
            ' Walks detail rows in INVDET_INVOICE order, so new DetId values rise with the invoice
            ' number. Detail rows whose invoice header is missing are left untouched.
            SysVar.TInvDetTable.ActiveIndex = "INVDET_INVOICE"
            SysVar.TInvDetTable.First()

            Do While Not SysVar.TInvDetTable.EndOfTable

                zInvoice = DBFOpen.GetInt64Data(SysVar.TInvDetTable, "Invoice")
                If SysVar.TInvoiceTable.Find("INVOICE:" & zInvoice, "INVOICE_INVOICE", False, False) Then

                    If DBFOpen.LockRecord(SysVar.TInvDetTable, "Invoice Detail Record") = True Then
                        ' Example: three detail rows where the second fails to lock get ids 1 and
                        ' 2, because the counter advances only after a successful Post.
                        SysVar.TInvDetTable.PutInt64("DetId", zInvDetId)
                        If Not SysVar.TInvoiceTable.Get("InvDate").IsNull Then
                            ' Copies the invoice date into both WorkDate and InvDate; a null
                            ' invoice date leaves both detail dates as they were.
                            SysVar.TInvDetTable.PutDateTime("WorkDate", SysVar.TInvoiceTable.Get("InvDate").Value)
                            SysVar.TInvDetTable.PutDateTime("InvDate", SysVar.TInvoiceTable.Get("InvDate").Value)
                        End If
                        SysVar.TInvDetTable.PutDouble("Discount", 0)
                        SysVar.TInvDetTable.PutBoolean("ChgOtherTax1", False)
                        SysVar.TInvDetTable.PutDouble("GstRate", 0)
                        SysVar.TInvDetTable.PutDouble("PstRate", 0)
                        SysVar.TInvDetTable.PutDouble("PstRate", 0)
                        SysVar.TInvDetTable.PutDouble("OtherTax1", 0)
                        SysVar.TInvDetTable.PutBoolean("Void", False)
                        SysVar.TInvDetTable.PutBoolean("ManualTax", False)
                        SysVar.TInvDetTable.Post()
                        SysVar.TInvDetTable.Unlock(SysVar.TInvDetTable.CurrentRow.RowId)

                        zInvDetId = zInvDetId + 1
                        zPrinted = zPrinted + 1
                        lblMsg.Text = "Number of Inv. Detail Records Upgraded: " & zPrinted
                        lblMsg.Refresh()

                    End If
                End If
                SysVar.TInvDetTable.Next()
            Loop

            '*******************************************************************************
            zPrinted = 0
            ' Resets header fields on every lockable invoice. SubTot is copied from InvTotal, and
            ' discounts, interest, shipping and other tax are zeroed.
            SysVar.TInvoiceTable.ActiveIndex = "INVOICE_INVOICE"
            SysVar.TInvoiceTable.First()

            Do While Not SysVar.TInvoiceTable.EndOfTable

                If DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice Record") = True Then
                    zSubTot = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "InvTotal")
                    SysVar.TInvoiceTable.PutBoolean("ChgPst", False)
                    SysVar.TInvoiceTable.PutDouble("SubTot", zSubTot)
                    SysVar.TInvoiceTable.PutDouble("Dispper", 0)
                    SysVar.TInvoiceTable.PutDouble("Discount", 0)
                    SysVar.TInvoiceTable.PutDouble("Interest", 0)
                    SysVar.TInvoiceTable.PutDouble("OtherTax1", 0)
                    SysVar.TInvoiceTable.PutDouble("HandShip", 0)
                    ' Marks an invoice PAID only when its Total is above zero and nothing is
                    ' outstanding. For example, Total 0 and OutStand 0 gives DUE, and so does
                    ' Total 80 with OutStand 20. Both fields are read either way because And does
                    ' not short-circuit.
                    If DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total") > 0 And _
                        DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OutStand") = 0 Then
                        SysVar.TInvoiceTable.PutString("Status", "PAID")
                    Else
                        SysVar.TInvoiceTable.PutString("Status", "DUE")
                    End If
                    ' Every processed invoice is set CLOSED and not void, whatever status it had
                    ' before.
                    SysVar.TInvoiceTable.PutString("InvStat", "CLOSED")
                    SysVar.TInvoiceTable.PutBoolean("VOID", False)
                    SysVar.TInvoiceTable.PutBoolean("BadDebt", False)
                    SysVar.TInvoiceTable.Post()
                    SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)

                    zPrinted = zPrinted + 1
                    lblMsg.Text = "Number of Invoice Records Upgraded: " & zPrinted
                    lblMsg.Refresh()
                End If
                SysVar.TInvoiceTable.Next()
            Loop


            '*******************************************************************************
            zPrinted = 0
            ' Second invoice pass: it sums each invoice's detail rows and posts one transaction
            ' plus offset rows for it. This pass locks no invoice and writes nothing back to the
            ' invoice table.
            SysVar.TInvoiceTable.ActiveIndex = "INVOICE_INVOICE"
            SysVar.TInvoiceTable.First()

            Do While Not SysVar.TInvoiceTable.EndOfTable
                ' The running sums are cleared for each invoice so totals never carry over from
                ' the previous one.
                zSubTot = 0
                zTotal1 = 0
                zGst = 0
                zPst = 0
                zOtherTax = 0
                zTransNo = 0

                zInvoice = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")
                ' The index is set before Find so that Next in the inner loop steps through detail
                ' rows in invoice order.
                SysVar.TInvDetTable.ActiveIndex = "INVDET_INVOICE"
                If SysVar.TInvDetTable.Find("INVOICE:" & zInvoice, "INVDET_INVOICE", False, False) = True Then
                    ' Find puts the current row on the first detail row of the invoice; the loop
                    ' stops at the first row of another invoice or at the end of the table.
                    Do While DBFOpen.GetInt64Data(SysVar.TInvDetTable, "Invoice") = zInvoice And Not SysVar.TInvDetTable.EndOfTable
                        zTotal1 = zTotal1 + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "LineTotal")
                        zGst = zGst + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Gst")
                        zPst = zPst + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Pst")
                        zOtherTax = zOtherTax + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherTax1")
                        zSubTot = zSubTot + (DBFOpen.GetDoubleData(SysVar.TInvDetTable, "SubTot"))
                        ' Each sum is rounded to two decimals after every addition, so the stored
                        ' figure can differ slightly from rounding the plain total once at the
                        ' end.
                        zTotal1 = Math.Round(zTotal1, 2)
                        zGst = Math.Round(zGst, 2)
                        zPst = Math.Round(zPst, 2)
                        zOtherTax = Math.Round(zOtherTax, 2)
                        zSubTot = Math.Round(zSubTot, 2)
                        SysVar.TInvDetTable.Next()
                    Loop
                End If

                'Trans Posting
                If zTotal1 > 0 Then
                    ' Only invoices whose detail lines sum to more than zero get postings. The new
                    ' transaction number is shared by the transaction row and all of its offset
                    ' rows, which is what ties them together.
                    zTransNo = SysFunc.ReturnNextTransNo()
                    ' Insert starts a new row. Fields not put here keep whatever defaults the
                    ' table gives a new row; CheqDate is set to null explicitly.
                    SysVar.TTransTable.Insert()
                    SysVar.TTransTable.PutString("Cust_ID", DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString.Trim)
                    SysVar.TTransTable.PutInt64("TransNo", zTransNo)
                    SysVar.TTransTable.PutString("TransType", "I")
                    If Not SysVar.TInvoiceTable.Get("InvDate").IsNull Then
                        SysVar.TTransTable.PutDateTime("TransDate", SysVar.TInvoiceTable.Get("InvDate").Value)
                    End If
                    SysVar.TTransTable.PutInt64("Invoice", zInvoice)
                    ' Amount takes the detail subtotal and Total takes the line total. Example:
                    ' SubTot 100, GST 5, PST 7 gives Amount 100 on the transaction and offset rows
                    ' INV -100, GST -5 and PST -7.
                    SysVar.TTransTable.PutDouble("Amount", zSubTot)
                    SysVar.TTransTable.PutDouble("Gst", zGst)
                    SysVar.TTransTable.PutDouble("Total", zTotal1)
                    SysVar.TTransTable.PutDouble("Pst", zPst)
                    SysVar.TTransTable.PutString("PayType", " ")
                    SysVar.TTransTable.PutString("CheqNo", " ")
                    SysVar.TTransTable.PutNull("CheqDate")
                    SysVar.TTransTable.PutString("Notes", "Invoice Posting")
                    SysVar.TTransTable.PutBoolean("Posted", False)
                    SysVar.TTransTable.Post()
                    SysVar.TTransTable.Unlock(SysVar.TTransTable.CurrentRow.RowId)

                    'Insert Trans Record
                    SysVar.TOffSetTable.Insert()
                    ' The INV offset row is always written for a posted invoice. The GST, PST and
                    ' OTX rows follow only when their sums are non-zero, so each posting has
                    ' between one and four offset rows.
                    SysVar.TOffSetTable.PutString("Cust_ID", DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString.Trim)
                    SysVar.TOffSetTable.PutInt64("TransNo", zTransNo)
                    SysVar.TOffSetTable.PutString("TransType", "I")
                    If Not SysVar.TInvoiceTable.Get("InvDate").IsNull Then
                        SysVar.TOffSetTable.PutDateTime("TransDate", SysVar.TInvoiceTable.Get("InvDate").Value)
                    End If
                    SysVar.TOffSetTable.PutInt64("Invoice", zInvoice)
                    ' The negated value passes through CDec and is widened back to Double by
                    ' PutDouble.
                    SysVar.TOffSetTable.PutDouble("Amount", CDec(zSubTot * -1))
                    SysVar.TOffSetTable.PutBoolean("Posted", False)
                    SysVar.TOffSetTable.PutString("LineType", "INV")
                    SysVar.TOffSetTable.Post()
                    SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)

                    'GST
                    If zGst <> 0 Then
                        'Insert Trans Record
                        SysVar.TOffSetTable.Insert()
                        SysVar.TOffSetTable.PutString("Cust_ID", DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString.Trim)
                        SysVar.TOffSetTable.PutInt64("TransNo", zTransNo)
                        SysVar.TOffSetTable.PutString("TransType", "I")
                        If Not SysVar.TInvoiceTable.Get("InvDate").IsNull Then
                            SysVar.TOffSetTable.PutDateTime("TransDate", SysVar.TInvoiceTable.Get("InvDate").Value)
                        End If
                        SysVar.TOffSetTable.PutInt64("Invoice", zInvoice)
                        SysVar.TOffSetTable.PutDouble("Amount", CDec(zGst * -1))
                        SysVar.TOffSetTable.PutBoolean("Posted", False)
                        SysVar.TOffSetTable.PutString("LineType", "GST")
                        SysVar.TOffSetTable.Post()
                        SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)
                    End If

                    'PST
                    If zPst <> 0 Then
                        'Insert Trans Record
                        SysVar.TOffSetTable.Insert()
                        SysVar.TOffSetTable.PutString("Cust_ID", DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString.Trim)
                        SysVar.TOffSetTable.PutInt64("TransNo", zTransNo)
                        SysVar.TOffSetTable.PutString("TransType", "I")
                        If Not SysVar.TInvoiceTable.Get("InvDate").IsNull Then
                            SysVar.TOffSetTable.PutDateTime("TransDate", SysVar.TInvoiceTable.Get("InvDate").Value)
                        End If
                        SysVar.TOffSetTable.PutInt64("Invoice", zInvoice)
                        SysVar.TOffSetTable.PutDouble("Amount", CDec(zPst * -1))
                        SysVar.TOffSetTable.PutBoolean("Posted", False)
                        SysVar.TOffSetTable.PutString("LineType", "PST")
                        SysVar.TOffSetTable.Post()
                        SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)
                    End If

                    'OTX
                    If zOtherTax <> 0 Then
                        'Insert Trans Record
                        SysVar.TOffSetTable.Insert()
                        SysVar.TOffSetTable.PutString("Cust_ID", DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString.Trim)
                        SysVar.TOffSetTable.PutInt64("TransNo", zTransNo)
                        SysVar.TOffSetTable.PutString("TransType", "I")
                        If Not SysVar.TInvoiceTable.Get("InvDate").IsNull Then
                            SysVar.TOffSetTable.PutDateTime("TransDate", SysVar.TInvoiceTable.Get("InvDate").Value)
                        End If
                        SysVar.TOffSetTable.PutInt64("Invoice", zInvoice)
                        SysVar.TOffSetTable.PutDouble("Amount", CDec(zOtherTax * -1))
                        SysVar.TOffSetTable.PutBoolean("Posted", False)
                        SysVar.TOffSetTable.PutString("LineType", "OTX")
                        SysVar.TOffSetTable.Post()
                        SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)
                    End If

                End If

                ' Counts every invoice scanned, including those with no detail rows or a
                ' non-positive total that received no posting.
                zPrinted = zPrinted + 1
                lblMsg.Text = "Number of Invoice Records Upgraded: " & zPrinted
                lblMsg.Refresh()

                SysVar.TInvoiceTable.Next()
            Loop

            '***********************************
            'Receipts Transaction File file update 
            '***********************************
            zPrinted = 0
            ' Fills payer and customer name on payment receipts from the customer lookup and marks
            ' them unposted. Receipts of other types are left alone.
            SysVar.TReceiptsTable.ActiveIndex = "RECEIPTS_TRANSNO"
            SysVar.TReceiptsTable.First()

            Do While Not SysVar.TReceiptsTable.EndOfTable
                If DBFOpen.GetStrData(SysVar.TReceiptsTable, "TransType").ToString = "P" Then
                    If DBFOpen.LockRecord(SysVar.TReceiptsTable, "Receipts File") = True Then
                        ' The customer id is looked up twice, once for each field; both fields
                        ' receive the same name.
                        SysVar.TReceiptsTable.PutString("CustName", SysFunc.GetCustomerName(DBFOpen.GetStrData(SysVar.TReceiptsTable, "Cust_Id").ToString))
                        SysVar.TReceiptsTable.PutString("PaidBy", SysFunc.GetCustomerName(DBFOpen.GetStrData(SysVar.TReceiptsTable, "Cust_Id").ToString))
                        SysVar.TReceiptsTable.PutBoolean("Posted", False)
                        SysVar.TReceiptsTable.Post()
                        SysVar.TReceiptsTable.Unlock(SysVar.TReceiptsTable.CurrentRow.RowId)

                        zPrinted = zPrinted + 1
                        lblMsg.Text = "Number of Receipts Header Records Upgraded: " & zPrinted
                        lblMsg.Refresh()

                    End If
                End If
                SysVar.TReceiptsTable.Next()
            Loop
        End If
        '***********************************
        'Transaction file2 
        '***********************************
        zPrinted = 0
        ' Runs whether or not zDo is set. For each payment transaction that has a matching
        ' receipt, it clears taxes, copies the customer and cheque date, and inserts one PAY
        ' offset row.
        SysVar.TTransTable.ActiveIndex = "TRANS_TRANSNO"
        SysVar.TTransTable.First()

        Do While Not SysVar.TTransTable.EndOfTable
            If DBFOpen.GetStrData(SysVar.TTransTable, "TransType").ToString = "P" Then

                zTransNo = DBFOpen.GetInt64Data(SysVar.TTransTable, "TransNo")
                ' The total is read before the lock, so the PAY offset uses its sign as it was
                ' before SecUpdate negates it.
                zSubTot = DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")

                SysVar.TReceiptsTable.ActiveIndex = "RECEIPTS_TRANSNO"
                ' Find moves the receipts table's current row; the receipt fields copied below
                ' come from the matched receipt.
                If SysVar.TReceiptsTable.Find("TRANSNO:" & zTransNo, "RECEIPTS_TRANSNO", False, False) = True Then
                    If DBFOpen.LockRecord(SysVar.TTransTable, "Receipts Distribution File") = True Then
                        SysVar.TTransTable.PutString("Cust_Id", DBFOpen.GetStrData(SysVar.TReceiptsTable, "Cust_Id").ToString)
                        SysVar.TTransTable.PutDouble("GST", 0)
                        SysVar.TTransTable.PutDouble("PST", 0)
                        SysVar.TTransTable.PutDouble("OtherTax1", 0)
                        If Not SysVar.TReceiptsTable.Get("CheqDate").IsNull Then
                            SysVar.TTransTable.PutDateTime("CheqDate", SysVar.TReceiptsTable.Get("CheqDate").Value)
                        End If
                        SysVar.TTransTable.PutBoolean("Posted", False)
                        SysVar.TTransTable.Post()
                        SysVar.TTransTable.Unlock(SysVar.TTransTable.CurrentRow.RowId)

                        SysVar.TOffSetTable.Insert()
                        SysVar.TOffSetTable.PutString("Cust_ID", DBFOpen.GetStrData(SysVar.TReceiptsTable, "Cust_Id").ToString)
                        SysVar.TOffSetTable.PutInt64("TransNo", zTransNo)
                        SysVar.TOffSetTable.PutString("TransType", "P")
                        ' The offset date comes from the transaction itself, not from the receipt;
                        ' a null TransDate leaves the offset date as the new row's default.
                        If Not SysVar.TTransTable.Get("TransDate").IsNull Then
                            SysVar.TOffSetTable.PutDateTime("TransDate", SysVar.TTransTable.Get("TransDate").Value)
                        End If
                        SysVar.TOffSetTable.PutInt64("Invoice", DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice"))
                        SysVar.TOffSetTable.PutDouble("Amount", CDec(zSubTot * -1))
                        SysVar.TOffSetTable.PutBoolean("Posted", False)
                        SysVar.TOffSetTable.PutString("LineType", "PAY")
                        SysVar.TOffSetTable.Post()
                        SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)
                    End If
                End If
            End If
            ' Counts every transaction row visited, not only payments that were updated.
            zPrinted = zPrinted + 1
            lblMsg.Text = "Number of Trans Records Upgraded: " & zPrinted
            lblMsg.Refresh()
            SysVar.TTransTable.Next()
        Loop

        '******************************************************************
        zPrinted = 0
        ' Recomputes each customer's balance from the data written by the passes above. This runs
        ' before SecUpdate has flipped payment signs.
        SysVar.TCustomerTable.ActiveIndex = "CUSTOMER_CUSTID"
        SysVar.TCustomerTable.First()

        Do While Not SysVar.TCustomerTable.EndOfTable
            zSubTot = 0
            ' The balance is computed before the lock is attempted; if the lock fails, the
            ' customer keeps the zero balance set in the first pass.
            zSubTot = SysFunc.GetCustomerBalance(DBFOpen.GetStrData(SysVar.TCustomerTable, "Cust_Id").ToString)

            If DBFOpen.LockRecord(SysVar.TCustomerTable, "Customer File") = True Then
                SysVar.TCustomerTable.PutDouble("Balance", zSubTot)
                SysVar.TCustomerTable.Post()
                SysVar.TCustomerTable.Unlock(SysVar.TCustomerTable.CurrentRow.RowId)

                zPrinted = zPrinted + 1
                lblMsg.Text = "Number of Customer Records Upgraded: " & zPrinted
                lblMsg.Refresh()
            End If
            SysVar.TCustomerTable.Next()
        Loop
        '******************************************************************

        zPrinted = 0
        zInvoice = 0
        zSubTot = 0
        zTaxTotal = 0
        zTotal1 = 0
        zGst = 0
        zPst = 0
        zOtherTax = 0
        zTransNo = 0
        zInvDetId = 0

        ' Appears before SecUpdate runs, so the sign-flipping pass and its "Done" message come
        ' after this box is closed.
        MsgBox("Upgrade Complete", MsgBoxStyle.Information, "Data Upgrade")

    End Sub

#End Region

End Class
#End Region
