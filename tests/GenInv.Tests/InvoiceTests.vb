Imports VistaDB.Provider

''' <summary>The Invoice screen and the dialogs it opens, Receipts (PayInv, Reverse), Print Invoices,
''' the Bad Debt Invoice List and Upgrade Data File.</summary>
Public Class InvoiceTests
    ''' <summary>
    ''' Holds the names of the dialogs opened since the last OnDialog call, in order, plus the
    ''' message of any exception an act throws, so a failing handler shows up in an Opened
    ''' assertion. It is shared by all tests and cleared by each OnDialog call.
    ''' </summary>
    Private Shared ReadOnly Opened As New List(Of String)

    ''' <summary>Drives the dialogs that open: each is recorded, given to act, then closed with No if act left it open.</summary>
    Private Shared Sub OnDialog(act As Action(Of Form))
        Opened.Clear()
        MsgBoxes.OnDialog = Sub(d As Form)
                                Opened.Add(d.GetType.Name)
                                Try
                                    act(d)
                                Catch ex As Exception
                                    Opened.Add(ex.Message)
                                End Try
                                ' A modal form closes once DialogResult is set, so a dialog the
                                ' act left open is dismissed with No instead of blocking the test.
                                If d.DialogResult = DialogResult.None Then d.DialogResult = DialogResult.No
                            End Sub
    End Sub

    ''' <summary>A data file with customer ACME (PST charged), tax rates of 5% and 7%, loaded as at log-in.</summary>
    Private Shared Sub Setup()
        TestData.NewDataFile()
        AddCust("ACME", "Acme Tools")
        TSysValueTable.First()
        ' GST 5% and PST 7% are written to the SYSVALUE row before LoadDefaults, so the program
        ' taxes with these rates. With ACME charged PST, a line of 100 comes to 100 + 5 + 7 = 112.
        SetCols(TSysValueTable, {"GstRate", 5.0, "PstRate", 7.0})
        SysFunc.LoadDefaults()
    End Sub

    Private Shared Sub AddCust(code As String, name As String)
        ' ChgPst brings PST into ACME's invoices, and DueDays 30 puts each due date 30 days after
        ' today.
        AddRow(TCustomerTable, "Cust_Id", code, "Company", name, "ChgPst", True, "DueDays", 30.0)
    End Sub

    ''' <summary>Invoice › New: the header for the customer, then one line of qty x each.</summary>
    Private Shared Sub NewInv(f As FrmInv, cust As String, qty As Double, price As Double, Optional descr As String = "Repairs")
        ' One handler serves both dialogs that New opens in turn: first the header, saved with the
        ' customer, then the detail, with one line added and saved.
        OnDialog(Sub(d As Form)
                     If TypeOf d Is InvHead Then
                         CType(d, InvHead).txtCust_Id.Text = cust
                         CType(d, InvHead).btnSave.PerformClick()
                     ElseIf TypeOf d Is FrmDet Then
                         Dim det = CType(d, FrmDet)
                         det.txtDescript.Text = descr
                         det.C1NQty.Value = qty
                         det.C1NEach.Value = price
                         det.btnAdd.PerformClick()
                         det.btnSave.PerformClick()
                     End If
                 End Sub)
        f.mnuNewInvoice.PerformClick()
    End Sub

    ''' <summary>A new invoice, posted.</summary>
    Private Shared Function Posted(f As FrmInv, cust As String, qty As Double, price As Double, Optional descr As String = "Repairs") As Long
        NewInv(f, cust, qty, price, descr)
        f.mnuPostInvoice.PerformClick()
        ' The new invoice's number is read back from the screen label.
        Return CLng(f.lblInvoice.Text)
    End Function

    ''' <summary>The rows a query returns, each as its values joined by blanks.</summary>
    Private Shared Function Sql(q As String, v As Object) As List(Of String)
        Dim cn As New VistaDBConnection
        cn.ConnectionString = DBFOpen.ConStr("R")
        cn.Open()
        Dim a As New VistaDBDataAdapter
        a.SelectCommand = New VistaDBCommand(q, cn)
        ' Each query takes exactly one parameter, @v.
        a.SelectCommand.Parameters.AddWithValue("@v", v)
        Dim ds As New DataSet
        a.Fill(ds, "T")
        cn.Close()
        ' Values are trimmed and joined and the rows sorted, so assertions compare fixed strings
        ' whatever order the query returns. A Double prints as 112 or -8.4, without trailing
        ' zeros.
        Return ds.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray.Select(Function(x) x.ToString.Trim))).OrderBy(Function(s) s).ToList()
    End Function

    Private Shared Function Inv(n As Long, col As String) As Object
        ' Asserts that the invoice exists before the column is read, so a missing invoice fails
        ' here rather than returning the value of whatever row is current.
        Assert.True(TInvoiceTable.Find("INVOICE:" & n, "INVOICE_INVOICE", False, False))
        Return TInvoiceTable.Get(col).Value
    End Function

    <Fact>
    Public Sub NewInvoiceIsPostedToTransOffsetAndTheCustomerBalance()
        Setup()
        Dim f = Shown(New FrmInv(0))
        NewInv(f, "ACME", 2, 50)
        Assert.Equal({"InvHead", "FrmDet"}, Opened)
        Assert.Equal("OPEN", f.lblPosted.Text.Trim)
        Assert.Equal("Acme Tools", f.lblBName.Text)
        ' The total is 2 x 50 = 100, plus GST 5 and PST 7.
        Assert.Equal("$112.00", f.lblTotal.Text)
        Dim n = CLng(f.lblInvoice.Text)
        Assert.Equal(Now.Date.AddDays(30), CDate(Inv(n, "DueDate")))
        f.mnuPostInvoice.PerformClick()
        Assert.Equal("Post Invoice?", MsgBoxes.AllText())
        Assert.Equal("CLOSED", f.lblPosted.Text.Trim)
        Assert.Equal("$112.00", f.lblOutStand.Text)
        Assert.Equal({"I 100 112"}, Sql("SELECT TRANSTYPE, AMOUNT, TOTAL FROM TRANS WHERE INVOICE = @v", n))
        Assert.Equal({"GST -5", "INV -100", "PST -7"}, Sql("SELECT LINETYPE, AMOUNT FROM OFFSET WHERE INVOICE = @v", n))
        Assert.Equal(112.0, SysFunc.GetCustomerBalance("ACME"))

        ' A posted invoice opens read-only, and its header no longer leads to the lines.
        Dim editable = True
        ' Either a visible Save button or an enabled name field would mean the header is still
        ' editable.
        OnDialog(Sub(d As Form) editable = CType(d, InvHead).btnSave.Visible Or CType(d, InvHead).txtBName.Enabled)
        f.mnuEditInvHeader.PerformClick()
        Assert.False(editable)
        Assert.Equal({"InvHead"}, Opened)
        OnDialog(Sub(d As Form) editable = CType(d, FrmDet).btnAdd.Enabled)
        f.mnuEditInvDetail.PerformClick()
        Assert.False(editable)
        f.Close()
    End Sub

    <Fact>
    Public Sub OpenInvoiceHeaderLinesAndHandlingChargeAreEdited()
        Setup()
        Dim f = Shown(New FrmInv(0))
        NewInv(f, "ACME", 2, 50)
        Dim n = CLng(f.lblInvoice.Text)
        OnDialog(Sub(d As Form)
                     If TypeOf d Is InvHead Then
                         CType(d, InvHead).txtPONum.Text = "PO-7"
                         CType(d, InvHead).txtNotes.Text = "Deliver Monday"
                         CType(d, InvHead).btnSave.PerformClick()
                     ElseIf TypeOf d Is FrmDet Then
                         Dim det = CType(d, FrmDet)
                         ' The first line is changed to 3 x 50 = 150, so with 5% and 7% tax the
                         ' total becomes 150 + 7.5 + 10.5 = 168.
                         det.DbGDet.Row = 0
                         det.txtDescript.Text = "More repairs"
                         det.C1NQty.Value = 3
                         det.C1NEach.Value = 50
                         det.btnChange.PerformClick()
                         det.btnSave.PerformClick()
                     End If
                 End Sub)
        f.mnuEditInvHeader.PerformClick()
        Assert.Equal({"InvHead", "FrmDet"}, Opened)
        ' On an open invoice the header edit goes on to the detail dialog, which is why both
        ' dialogs appear in Opened.
        Assert.Equal("PO-7", f.lblPONum.Text)
        Assert.True(TInvNoteTable.Find("INVOICE:" & n, "INVNOTE_INVOICE", False, False))
        Assert.Equal("$168.00", f.lblTotal.Text)
        Assert.Equal({"More repairs 3 150"}, Sql("SELECT DESCRIPT, QTY, PRICE FROM INVDET WHERE INVOICE = @v", n))

        OnDialog(Sub(d As Form)
                     CType(d, HandShip).C1NHandShip.Value = 10.0
                     CType(d, HandShip).btnSave.PerformClick()
                 End Sub)
        f.mnuHandShip.PerformClick()
        ' The handling charge of 10 is added untaxed: 168 + 10 = 178.
        Assert.Equal("$178.00", f.lblTotal.Text)
        ' Opened again, the form shows the charge on file, so a save without an edit keeps it.
        Dim onFile = 0.0
        OnDialog(Sub(d As Form)
                     onFile = CType(d, HandShip).C1NHandShip.Value
                     CType(d, HandShip).btnSave.PerformClick()
                 End Sub)
        f.mnuHandShip.PerformClick()
        Assert.Equal(10.0, onFile)
        Assert.Equal("$178.00", f.lblTotal.Text)

        ' Deleting the line leaves the handling charge alone in the total.
        OnDialog(Sub(d As Form)
                     CType(d, FrmDet).DbGDet.Row = 0
                     CType(d, FrmDet).btnDelete.PerformClick()
                     CType(d, FrmDet).btnSave.PerformClick()
                 End Sub)
        f.mnuEditInvDetail.PerformClick()
        ' Once the only line is deleted, just the untaxed handling charge of 10 is left.
        Assert.Equal("$10.00", f.lblTotal.Text)
        Assert.Empty(Sql("SELECT DESCRIPT FROM INVDET WHERE INVOICE = @v", n))
        f.Close()
    End Sub

    <Fact>
    Public Sub InvoicesAreBrowsedAndFoundByNumberCustomerAndDetail()
        Setup()
        AddCust("BETA", "Beta Foods")
        Dim f = Shown(New FrmInv(0))
        ' Three invoices are created in number order a1 < b < a2, and b is the only BETA invoice.
        Dim a1 = Posted(f, "ACME", 1, 10, "Oil change")
        Dim b = Posted(f, "BETA", 1, 20, "Brakes")
        Dim a2 = Posted(f, "ACME", 1, 30, "Tyres")
        f.mnuPrevious.PerformClick()
        Assert.Equal(b, CLng(f.lblInvoice.Text))
        ' From b, Next reaches a2, and a second Next stays on a2, the last invoice.
        f.mnuNext.PerformClick()
        f.mnuNext.PerformClick()
        Assert.Equal(a2, CLng(f.lblInvoice.Text))

        ' Found by customer, the invoices are browsed in customer order.
        OnDialog(Sub(d As Form)
                     Dim s = CType(d, SchInv)
                     s.rbCust.Checked = True
                     s.txtSearch.Text = "BETA"
                     s.btnSearch.PerformClick()
                     s.btnOK.PerformClick()
                 End Sub)
        f.mnuInvFindInvSch.PerformClick()
        Assert.Equal(b, CLng(f.lblInvoice.Text))
        ' After b is found by customer, Previous steps back through ACME's invoices from the
        ' highest number: a2, then a1.
        f.mnuPrevious.PerformClick()
        Assert.Equal(a2, CLng(f.lblInvoice.Text))
        f.mnuPrevious.PerformClick()
        Assert.Equal(a1, CLng(f.lblInvoice.Text))

        SchQ(f, b)
        Assert.Equal("BETA", f.lblCust_ID.Text)

        OnDialog(Sub(d As Form)
                     Dim s = CType(d, SchInvDet)
                     ' A partial, lower-case "tyr" finds the invoice whose line reads "Tyres".
                     s.txtSearch.Text = "tyr"
                     s.btnSearch.PerformClick()
                     s.btnOK.PerformClick()
                 End Sub)
        f.mnuSchByDetail.PerformClick()
        Assert.Equal(a2, CLng(f.lblInvoice.Text))
        f.Close()
    End Sub

    <Fact>
    Public Sub HandlingChargeIsPostedSoPayingTheInvoiceInFullLeavesNothingOwing()
        Setup()
        Dim f = Shown(New FrmInv(0))
        NewInv(f, "ACME", 2, 50)
        Dim n = CLng(f.lblInvoice.Text)
        OnDialog(Sub(d As Form)
                     Dim det = CType(d, FrmDet)
                     det.txtDescript.Text = "Parts"
                     det.C1NQty.Value = 1
                     det.C1NEach.Value = 20
                     det.btnAdd.PerformClick()
                     det.btnSave.PerformClick()
                 End Sub)
        f.mnuEditInvDetail.PerformClick()
        OnDialog(Sub(d As Form)
                     CType(d, HandShip).C1NHandShip.Value = 15.0
                     CType(d, HandShip).btnSave.PerformClick()
                 End Sub)
        f.mnuHandShip.PerformClick()
        ' The lines total 100 + 20 = 120, and 5% and 7% of that give 6 and 8.4. With the untaxed
        ' 15, the total is 120 + 6 + 8.4 + 15 = 149.40.
        Assert.Equal("$149.40", f.lblTotal.Text)
        f.mnuPostInvoice.PerformClick()
        ' The handling charge is part of the posted pre-tax amount, 135 = 120 + 15, and of the INV
        ' offset, so a full payment clears it too.
        Assert.Equal({"I 135 149.4"}, Sql("SELECT TRANSTYPE, AMOUNT, TOTAL FROM TRANS WHERE INVOICE = @v", n))
        Assert.Equal({"GST -6", "INV -135", "PST -8.4"}, Sql("SELECT LINETYPE, AMOUNT FROM OFFSET WHERE INVOICE = @v", n))
        ' Answers, in order, the two prompts the payment raises.
        MsgBoxes.Answers.Enqueue(DialogResult.Yes)
        MsgBoxes.Answers.Enqueue(DialogResult.No)
        ' Posting OnePay with the amount it opens with pays the whole outstanding 149.40.
        OnDialog(Sub(d As Form) CType(d, OnePay).btnPost.PerformClick())
        f.mnuPaymentPayInvoice.PerformClick()
        Assert.Equal("PAID", f.lblPaid.Text)
        Assert.Equal("$0.00", f.lblOutStand.Text)
        TCustomerTable.Find("CUST_ID:" & Key("ACME"), "CUSTOMER_CUSTID", False, False)
        Assert.Equal(0.0, DBFOpen.GetDoubleData(TCustomerTable, "Balance"))
        f.Close()
    End Sub

    <Fact>
    Public Sub PayingTheDisplayedInvoiceBlocksReopenAndVoidAndShowsItsReceipt()
        Setup()
        Dim f = Shown(New FrmInv(0))
        Dim n = Posted(f, "ACME", 2, 50)
        ' The invoice locked by another user stops the payment before anything is written.
        Dim other = LockedElsewhere("INVOICE", "INVOICE_INVOICE", "INVOICE:" & n)
        ' The invoice row is already held when the program posts, so the payment must fail.
        OnDialog(Sub(d As Form)
                     CType(d, OnePay).C1NAmount.Value = 50.0
                     CType(d, OnePay).btnPost.PerformClick()
                     ' Cancel closes the dialog after the refused post.
                     CType(d, OnePay).btnCancel.PerformClick()
                 End Sub)
        f.mnuPaymentPayInvoice.PerformClick()
        Assert.Contains("Payment NOT posted", MsgBoxes.AllText())
        Assert.Empty(Sql("SELECT AMOUNT FROM RECEIPTS WHERE AMOUNT = @v", 50.0))
        other.Close()
        MsgBoxes.Answers.Enqueue(DialogResult.Yes)
        MsgBoxes.Answers.Enqueue(DialogResult.No)
        OnDialog(Sub(d As Form)
                     CType(d, OnePay).C1NAmount.Value = 50.0
                     CType(d, OnePay).btnPost.PerformClick()
                 End Sub)
        f.mnuPaymentPayInvoice.PerformClick()
        ' The outstanding amount is 112 - 50 = 62, so the invoice stays DUE.
        Assert.Equal("$62.00", f.lblOutStand.Text)
        Assert.Equal("DUE", f.lblPaid.Text)
        Assert.Equal(50.0, CDbl(Inv(n, "Amt_Paid")))
        Dim p = Sql("SELECT TRANSNO FROM RECEIPTS WHERE AMOUNT = @v", 50.0).Single()
        ' The test expects the payment's transaction number to follow the invoice's by one, and
        ' the payment's TRANS total to be negative.
        Assert.Equal({"P -50 " & p, "I 112 " & (CLng(p) - 1)}.OrderBy(Function(s) s), Sql("SELECT TRANSTYPE, TOTAL, TRANSNO FROM TRANS WHERE INVOICE = @v", n))
        ' The payment's OFFSET row is positive, set against the negative rows of the invoice.
        Assert.Equal({"PAY 50"}, Sql("SELECT LINETYPE, AMOUNT FROM OFFSET WHERE TRANSNO = @v", CLng(p)))
        TCustomerTable.Find("CUST_ID:" & Key("ACME"), "CUSTOMER_CUSTID", False, False)
        Assert.Equal(62.0, DBFOpen.GetDoubleData(TCustomerTable, "Balance"))

        ' With a payment on file, both re-open and void are refused, and the invoice stays CLOSED.
        f.mnuPostReOpen.PerformClick()
        f.mnuStatusVoid.PerformClick()
        Assert.Contains("CANNOT Re-Open this Invoice", MsgBoxes.AllText())
        Assert.Contains("Payment on file againt this Invoice", MsgBoxes.AllText())
        Assert.Equal("CLOSED", f.lblPosted.Text.Trim)

        ' All transactions, and the receipt reprinted from the payment line.
        Dim lines = 0
        OnDialog(Sub(d As Form)
                     Dim v = TryCast(d, ViewReceipt)
                     If v Is Nothing Then Return
                     lines = v.DbGInvDet.Splits(0).Rows.Count
                     ' Column 4 holds the transaction type. The P row is selected so that Receipt
                     ' reprints from the payment.
                     v.DbGInvDet.Row = Enumerable.Range(0, lines).First(Function(i) v.DbGInvDet(i, 4).ToString = "P")
                     v.btnReceipt.PerformClick()
                 End Sub)
        f.mnuPaymentAllTransactions.PerformClick()
        ' There are two rows: the invoice and its one payment.
        Assert.Equal(2, lines)
        Assert.Equal({"ViewReceipt", "PrPayRec"}, Opened)

        ' The default amount now pays the remaining 62, leaving ACME owing nothing. A further pay
        ' attempt is refused with "Invoice Paid For".
        OnDialog(Sub(d As Form) CType(d, OnePay).btnPost.PerformClick())
        MsgBoxes.Answers.Enqueue(DialogResult.Yes)
        MsgBoxes.Answers.Enqueue(DialogResult.No)
        f.mnuPaymentPayInvoice.PerformClick()
        Assert.Equal("PAID", f.lblPaid.Text)
        Assert.Equal(0.0, SysFunc.GetCustomerBalance("ACME"))
        f.mnuPaymentPayInvoice.PerformClick()
        Assert.Contains("Invoice Paid For", MsgBoxes.AllText())
        f.Close()
    End Sub

    <Fact>
    Public Sub PostedInvoiceIsReopenedMarkedAsBadDebtAndVoided()
        Setup()
        Dim f = Shown(New FrmInv(0))
        Dim n = Posted(f, "ACME", 2, 50)
        ' A posting row locked by another user stops the re-open, with nothing deleted or left locked.
        Dim other = LockedElsewhere("TRANS", "TRANS_INVOICE", "INVOICE:" & n)
        ' Should the re-open keep trying, the lock goes after the fourth message, so the test ends.
        Dim t As New Timer With {.Interval = 50, .Enabled = True}
        ' The timer ticks every 50 ms, and its handler releases the lock once four messages are
        ' recorded. The timer is disposed when the click returns.
        AddHandler t.Tick, Sub() If MsgBoxes.Texts.Count >= 4 Then other.Close()
        f.mnuPostReOpen.PerformClick()
        t.Dispose()
        ' The refused re-open leaves the invoice CLOSED.
        Assert.Equal("CLOSED", f.lblPosted.Text.Trim)
        other.Close()
        f.mnuPostReOpen.PerformClick()
        Assert.Equal("OPEN", f.lblPosted.Text.Trim)
        ' Re-open removes the invoice's TRANS and OFFSET rows, and the post that follows writes
        ' them again.
        Assert.Empty(Sql("SELECT TOTAL FROM TRANS WHERE INVOICE = @v", n))
        Assert.Empty(Sql("SELECT AMOUNT FROM OFFSET WHERE INVOICE = @v", n))
        f.mnuPostInvoice.PerformClick()

        OnDialog(Sub(d As Form) CType(d, BadDebt).btnSave.PerformClick())
        ' Save in the BadDebt dialog marks the invoice with today's date as AsOfBd, and a second
        ' Bad Debt click clears the mark.
        f.mnuStatusBD.PerformClick()
        Assert.True(f.lblBadDebt.Visible)
        Assert.Equal(Now.Date, CDate(Inv(n, "AsOfBd")))
        f.mnuStatusBD.PerformClick()
        Assert.False(f.lblBadDebt.Visible)

        ' Void removes the invoice's TRANS rows, so ACME's balance falls back to 0.
        f.mnuStatusVoid.PerformClick()
        Assert.True(f.lblVoid.Visible)
        Assert.Empty(Sql("SELECT TOTAL FROM TRANS WHERE INVOICE = @v", n))
        Assert.Equal(0.0, SysFunc.GetCustomerBalance("ACME"))
        f.Close()
    End Sub

    <Fact>
    Public Sub InvoiceIsPrintedAndAddressedAndTheCustomerShownFromTheInvoiceScreen()
        Setup()
        Dim f = Shown(New FrmInv(0))
        Dim n = Posted(f, "ACME", 2, 50)
        Dim text = ""
        OnDialog(Sub(d As Form)
                     ' Both Preview and E-Mail are pressed in PrInvoice, so PreviewNew and EMail
                     ' open in that order.
                     If TypeOf d Is PrInvoice Then
                         CType(d, PrInvoice).btnPreview.PerformClick()
                         CType(d, PrInvoice).btnEMail.PerformClick()
                     End If
                     If TypeOf d Is PreviewNew Then text = PreviewText(d)
                 End Sub)
        f.mnuPrintInvoice.PerformClick()
        Assert.Equal({"PrInvoice", "PreviewNew", "EMail"}, Opened)
        Assert.Contains("Acme Tools", text)
        Assert.Contains("112.00", text)
        ' Each remaining dialog is only recorded, then closed with No by OnDialog.
        OnDialog(Sub(d As Form) Return)
        f.mnuPrintEnvelope.PerformClick()
        f.mnuViewCustomerInformation.PerformClick()
        f.mnuPaymentCustomerTotalOutstanding.PerformClick()
        Assert.Equal({"Envelope", "CustEdit", "DispBal"}, Opened)
        f.Close()
    End Sub

    <Fact>
    Public Sub SeventhInvoiceIsRefusedWithoutALicence()
        Setup()
        ' Without a licence, six invoices are still accepted.
        SysVar.iLicense = False
        Dim f = Shown(New FrmInv(0))
        For i = 1 To 6
            Posted(f, "ACME", 1, 10)
        Next
        Assert.Equal(6, TInvoiceTable.RowCount)
        OnDialog(Sub(d As Form) Return)
        Try
            ' The seventh New shows "Maximum Invoice reached" before any dialog opens and adds no
            ' row.
            f.mnuNewInvoice.PerformClick()
        Catch ex As Exception
            ' The browser that the refusal starts may not exist here.
        End Try
        Assert.Contains("Maximum Invoice reached", MsgBoxes.AllText())
        Assert.Empty(Opened)
        Assert.Equal(6, TInvoiceTable.RowCount)
        f.Close()
    End Sub

    ''' <summary>Two posted invoices of ACME, 112 and 56.</summary>
    Private Shared Function TwoInvoices() As Long()
        Dim f = Shown(New FrmInv(0))
        ' 2 x 50 gives 112, and 1 x 50 gives 50 + 2.5 + 3.5 = 56, so ACME owes 168.
        Dim r = {Posted(f, "ACME", 2, 50), Posted(f, "ACME", 1, 50)}
        f.Close()
        Return r
    End Function

    <Fact>
    Public Sub ReceiptIsSpreadOverTheOpenInvoicesPostedWhenItBalancesAndReversed()
        Setup()
        Dim n = TwoInvoices()
        Dim f = Shown(New PayInv("ACME"))
        f.C1NAmount.Value = 150.0
        ' Distribute lists ACME's two open invoices against the 150 received.
        f.btnDistribute.PerformClick()
        Assert.Equal(2, f.DbGPay.Splits(0).Rows.Count)

        ' A typed amount above what is owed is refused.
        TypeInto(f.DbGPay, 1, 4, "60")
        Assert.Contains("Amount Entered greater then Amount Outstanding!", MsgBoxes.AllText())

        ' Pay Selected applies the highlighted invoice's balance; a double-click takes it off again.
        f.DbGPay.Row = 1
        f.btnPayOne.PerformClick()
        Assert.Equal("$94.00", f.lblApply.Text)
        Raise(f.DbGPay, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal("$150.00", f.lblApply.Text)

        ' The post, with 150 still unapplied, is refused and writes no receipt.
        MsgBoxes.Answers.Enqueue(DialogResult.No)
        f.btnPost.PerformClick()
        Assert.Contains("Can NOT Post - Not in Balance", MsgBoxes.AllText())
        Assert.Empty(Sql("SELECT AMOUNT FROM RECEIPTS WHERE AMOUNT = @v", 150.0))

        ' Pay All spreads the 150 in invoice order: 112 clears the first invoice and 38 goes to
        ' the second, leaving 0 to apply.
        f.btnPayAll.PerformClick()
        Assert.Equal("$0.00", f.lblApply.Text)
        ' The second invoice locked by another user stops the post before anything is written.
        Dim other = LockedElsewhere("INVOICE", "INVOICE_INVOICE", "INVOICE:" & n(1))
        ' The second invoice is held, so the post must stop.
        f.btnPost.PerformClick()
        Assert.Contains("Payment NOT posted", MsgBoxes.AllText())
        Assert.Empty(Sql("SELECT AMOUNT FROM RECEIPTS WHERE AMOUNT = @v", 150.0))
        ' The first invoice is still DUE, which shows the lock on the second stopped the post
        ' before either invoice was written. DUE is stored padded, hence Trim, while PAID fills
        ' the field.
        Assert.Equal("DUE", Inv(n(0), "Status").ToString.Trim)
        other.Close()
        MsgBoxes.Answers.Enqueue(DialogResult.Yes)
        MsgBoxes.Answers.Enqueue(DialogResult.No)
        f.btnPost.PerformClick()
        Assert.Contains("Print Payment Receipt?", MsgBoxes.AllText())
        Assert.Equal("PAID", Inv(n(0), "Status").ToString)
        Assert.Equal(38.0, CDbl(Inv(n(1), "Amt_Paid")))
        Assert.Equal({"P -112", "P -38"}, Sql("SELECT TRANSTYPE, TOTAL FROM TRANS WHERE TRANSTYPE = @v", "P"))
        ' 168 - 150 = 18 is left on ACME.
        Assert.Equal(18.0, SysFunc.GetCustomerBalance("ACME"))
        f.Close()

        ' Reversed, the receipt gives the amounts back to the invoices.
        Dim r = Shown(New Reverse)
        r.txtSchCustCode.Text = "ACME"
        ' Validating the customer code fills the receipt grid with ACME's single receipt.
        r.ValidateChildren()
        Assert.Equal(1, r.DbGRec.Splits(0).Rows.Count)
        Dim rows = 0
        OnDialog(Sub(d As Form) rows = CType(d, VPayDet).DbGPayDet.Splits(0).Rows.Count)
        r.btnView.PerformClick()
        ' The receipt's detail shows one row per invoice it paid.
        Assert.Equal(2, rows)
        r.btnReverse.PerformClick()
        Assert.Contains("Payment Reversed", MsgBoxes.AllText())
        ' Reversal removes the receipt from the list, along with the P transactions and PAY
        ' offsets. The first invoice returns to DUE with 112 outstanding, and ACME's balance
        ' returns to 168.
        Assert.Equal(0, r.DbGRec.Splits(0).Rows.Count)
        Assert.Empty(Sql("SELECT TOTAL FROM TRANS WHERE TRANSTYPE = @v", "P"))
        Assert.Empty(Sql("SELECT AMOUNT FROM OFFSET WHERE LINETYPE = @v", "PAY"))
        Assert.Equal("DUE", Inv(n(0), "Status").ToString.Trim)
        Assert.Equal(112.0, CDbl(Inv(n(0), "OutStand")))
        TCustomerTable.Find("CUST_ID:" & Key("ACME"), "CUSTOMER_CUSTID", False, False)
        Assert.Equal(168.0, DBFOpen.GetDoubleData(TCustomerTable, "Balance"))
        r.Close()
    End Sub

    <Fact>
    Public Sub PostedInvoicesArePrintedInOneBatch()
        Setup()
        Dim n = TwoInvoices()
        Dim f = Shown(New FrmInv(0))
        ' A third invoice of 1 x 7, which is 7.84 with tax, is left unposted.
        NewInv(f, "ACME", 1, 7)
        f.Close()
        Dim p = Shown(New PrInv)
        Dim text = ""
        OnDialog(Sub(d As Form)
                     If TypeOf d Is PrInvoice Then CType(d, PrInvoice).btnPreview.PerformClick()
                     If TypeOf d Is PreviewNew Then text = PreviewText(d)
                 End Sub)
        p.ChkEnvelope.Checked = True
        ' Envelope is checked, so the envelopes follow the invoices. The preview holds both posted
        ' totals but not the open 7.84.
        p.btnPrint.PerformClick()
        Assert.Equal({"PrInvoice", "PreviewNew", "Envelope"}, Opened)
        Assert.Contains("112.00", text)
        Assert.Contains("56.00", text)
        Assert.DoesNotContain("7.84", text)

        ' Starting the range after the last posted invoice selects nothing.
        p.C1NFromInv.Value = n(1) + 1
        p.btnPrint.PerformClick()
        Assert.Contains("No Invoices found for the selection.", MsgBoxes.AllText())
        p.Close()
    End Sub

    <Fact>
    Public Sub BadDebtListTotalsTheInvoicesMarkedOrRecoveredInTheRange()
        Setup()
        Dim fi = Shown(New FrmInv(0))
        ' The invoices total 112, 56 and 25 + 1.25 + 1.75 = 28.
        Dim n = {Posted(fi, "ACME", 2, 50), Posted(fi, "ACME", 1, 50), Posted(fi, "ACME", 1, 25)}
        For Each i In n
            TInvoiceTable.Find("INVOICE:" & i, "INVOICE_INVOICE", False, False)
            TInvoiceTable.PutBoolean("BadDebt", True)
            ' The third invoice is marked as bad debt a year ago, the other two today.
            TInvoiceTable.PutDateTime("AsOfBd", If(i = n(2), Now.Date.AddYears(-1), Now.Date))
            TInvoiceTable.Post()
        Next
        ' The first is recovered: paid in full on the invoice screen.
        SchQ(fi, n(0))
        MsgBoxes.Answers.Enqueue(DialogResult.Yes)
        MsgBoxes.Answers.Enqueue(DialogResult.No)
        OnDialog(Sub(d As Form) CType(d, OnePay).btnPost.PerformClick())
        fi.mnuPaymentPayInvoice.PerformClick()
        ' Paying a bad-debt invoice in full records today's date as BDPaid.
        Assert.Equal(Now.Date, CDate(Inv(n(0), "BDPaid")))
        fi.Close()

        Dim f = Shown(New PrBadDebt)
        Dim text = ""
        OnDialog(Sub(d As Form) text = PreviewText(d))
        f.btnPreview.PerformClick()
        ' Marked in range: 112 + 56 = 168. Recovered: 112. Still owed: 56. The third invoice,
        ' marked a year back, is not counted.
        Assert.Matches("GRAND TOTALS:\s+\$168\.00\s+\$112\.00\s+\$56\.00", text)
        ' With ChkPaid, only the recovered invoice is listed: 112 marked, 112 recovered, 0 owed.
        f.ChkPaid.Checked = True
        f.btnPreview.PerformClick()
        Assert.Matches("GRAND TOTALS:\s+\$112\.00\s+\$112\.00\s+\$0\.00", text)
        f.Close()
    End Sub

    ''' <summary>Find › Quick Search for the invoice.</summary>
    Private Shared Sub SchQ(f As FrmInv, n As Long)
        OnDialog(Sub(d As Form)
                     CType(d, SchQInv).C1NSchInv.Value = n
                     CType(d, SchQInv).btnOK.PerformClick()
                 End Sub)
        f.mnuInvFindQuickSearch.PerformClick()
    End Sub

    <Fact>
    Public Sub UpgradeWritesTheInvoicePostingsAndTurnsThePaymentsAround()
        Setup()
        ' Creates an invoice with detail but no TRANS posting, and a receipt whose P row in TRANS
        ' holds a positive 40.
        AddRow(TInvoiceTable, "Invoice", 9L, "Cust_Id", "ACME", "InvDate", Now.Date)
        AddRow(TInvDetTable, "Invoice", 9L, "SubTot", 100.0, "Gst", 5.0, "LineTotal", 105.0)
        AddRow(TReceiptsTable, "TransNo", 500L, "TransType", "P", "Cust_Id", "ACME", "Amount", 40.0)
        AddRow(TTransTable, "TransNo", 500L, "TransType", "P", "Invoice", 9L, "TransDate", Now.Date, "Total", 40.0)
        Dim f = Shown(New FrmUpdate)
        f.btnUpGrade.PerformClick()
        Assert.Contains("Upgrade Complete", MsgBoxes.AllText())
        Assert.Equal({"I 105", "P -40"}, Sql("SELECT TRANSTYPE, TOTAL FROM TRANS WHERE INVOICE = @v", 9))
        Assert.Equal({"GST -5", "INV -100", "PAY 40"}, Sql("SELECT LINETYPE, AMOUNT FROM OFFSET WHERE INVOICE = @v", 9))
        Assert.Equal("CLOSED", Inv(9, "InvStat").ToString.Trim)
        ' A second press neither posts again nor turns the payments back.
        f.btnUpGrade.PerformClick()
        ' The rows are unchanged after the second press.
        Assert.Equal({"I 105", "P -40"}, Sql("SELECT TRANSTYPE, TOTAL FROM TRANS WHERE INVOICE = @v", 9))
        f.Close()
    End Sub
End Class
