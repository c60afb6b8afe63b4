''' <summary>The Reports menu, invoices and receipts printed, previewed and e-mailed, and envelopes.</summary>
Public Class ReportTests
    ''' <summary>
    ''' Active defaults to True. Pass False for a customer the lists should skip.
    ''' </summary>
    Private Shared Sub AddCust(code As String, name As String, Optional active As Boolean = True)
        AddRow(TCustomerTable, "Cust_Id", code, "Company", name, "Active", active)
    End Sub

    ''' <summary>Company settings, with a small logo stored (the reports open it as Logo.Bmp).</summary>
    Private Shared Sub SetCompany(ParamArray cols As Object())
        ' The logo is stored before the settings are written and the defaults are reloaded, so the
        ' reports find both.
        StoreLogo()
        ' Company and FedGstText always come first. The caller's column and value pairs follow
        ' them in the same flat array.
        SetCols(TSysValueTable, New Object() {"Company", "Northwind Repairs", "FedGstText", "GST"}.Concat(cols).ToArray())
        ' Reloads the defaults after SYSVALUE changes, so the forms opened next see the new
        ' settings.
        LoadDefaults()
    End Sub

    ''' <summary>ACME: 100.00 owing before March, invoice 1001 of 157.50 on Mar 2 and a cheque of 57.50 on Mar 10; BETA: invoice 2001 of 50.00 on Mar 5.</summary>
    Private Shared Sub AddStatementRows()
        ' Invoice 900 is dated January, before a March range, so it becomes the 100.00 balance
        ' forward. Within March the balance then goes 100 + 157.50 − 57.50 = 200.00.
        AddCust("ACME", "Acme Tools")
        AddCust("BETA", "Beta Foods")
        For Each tr In {("ACME", 900L, #1/5/2026#, "I", 100.0), ("ACME", 1001L, #3/2/2026#, "I", 157.5), ("ACME", 1001L, #3/10/2026#, "P", -57.5), ("BETA", 2001L, #3/5/2026#, "I", 50.0)}
            AddRow(TTransTable, "Cust_Id", tr.Item1, "Invoice", tr.Item2, "TransDate", tr.Item3, "TransType", tr.Item4, "Total", tr.Item5, "PayType", "CHEQUE", "CheqNo", "123")
        Next
    End Sub

    ''' <summary>A posted invoice with its TRANS rows: the invoice total and, when paid, a payment.</summary>
    Private Shared Sub AddInvoice(cust As String, inv As Long, d As Date, total As Double, Optional paid As Double = 0, Optional more As Object() = Nothing)
        ' OutStand is total minus paid, and Status is DUE while paid is less than total, otherwise
        ' PAID. For example, total 105 with 40 paid gives 65 outstanding and DUE. Any pairs in
        ' more are added after these.
        AddRow(TInvoiceTable, New Object() {"Invoice", inv, "Cust_Id", cust, "InvDate", d, "DueDate", d.AddDays(30), "SubTot", total, "InvTotal", total, "Total", total,
            "OutStand", total - paid, "InvStat", "CLOSED", "Status", If(paid < total, "DUE", "PAID"), "Void", False, "BadDebt", False}.Concat(If(more, {})).ToArray())
        AddRow(TTransTable, "Cust_Id", cust, "Invoice", inv, "TransDate", d, "TransType", "I", "Total", total)
        ' A payment is written five days after the invoice, as a negative TRANS total.
        If paid <> 0 Then AddRow(TTransTable, "Cust_Id", cust, "Invoice", inv, "TransDate", d.AddDays(5), "TransType", "P", "Total", -paid, "PayType", "CHEQUE")
    End Sub

    ''' <summary>March sales: ACME closed invoices 1001 (100 + 5 GST, by SAM, paid 40) and 1002 (200 + 10 GST), open invoice 1003 (80);
    ''' BETA closed invoice 2001 (50 + 2.50 GST, unpaid) on Apr 2; detail lines of type LABOUR and PARTS; receipt 1 of 40.00 from ACME.</summary>
    Private Shared Sub AddSalesRows()
        ' For a March range, ACME's closed invoices give SubTot 300, GST 15, totals 315 and
        ' outstanding 65 + 210 = 275. Invoice 1003 is OPEN, and 2001 is dated in April.
        AddCust("ACME", "Acme Tools")
        AddCust("BETA", "Beta Foods")
        AddRow(TEmployeeTable, "EmpCode", "SAM", "FirstName", "Sam", "LastName", "Seller")
        For Each t In {"LABOUR", "PARTS"}
            AddRow(TInvTypeTable, "InvType", t, "Descript", t & " charges")
        Next
        AddInvoice("ACME", 1001, #3/2/2026#, 105, 40, {"SubTot", 100.0, "Gst", 5.0, "EmpCode", "SAM"})
        AddInvoice("ACME", 1002, #3/20/2026#, 210, 0, {"SubTot", 200.0, "Gst", 10.0})
        AddInvoice("ACME", 1003, #3/25/2026#, 80, 0, {"InvStat", "OPEN"})
        AddInvoice("BETA", 2001, #4/2/2026#, 52.5, 0, {"SubTot", 50.0, "Gst", 2.5})
        For Each d In {(1001L, "LABOUR", "Pump repair", 100.0), (1002L, "PARTS", "Seal kit", 200.0), (2001L, "LABOUR", "Inspection", 50.0)}
            AddRow(TInvDetTable, "Invoice", d.Item1, "WorkDate", #3/2/2026#, "InvDate", #3/2/2026#, "Void", False, "DetType", d.Item2, "Descript", d.Item3, "Qty", 1.0, "Each", d.Item4, "Price", d.Item4, "SubTot", d.Item4, "LineTotal", d.Item4)
        Next
        AddRow(TReceiptsTable, "TransNo", 1L, "TransType", "P", "Cust_Id", "ACME", "CustName", "Acme Tools", "TransDate", #3/7/2026#, "PayType", "CHEQUE", "CheqNo", "123", "Amount", 40.0)
    End Sub

    ''' <summary>Vendors NORTH and SOUTH with payables of types RENT and FUEL.</summary>
    Private Shared Sub AddPayableRows()
        AddRow(TVendorTable, "Vendor", "NORTH", "Name", "North Supply")
        AddRow(TVendorTable, "Vendor", "SOUTH", "Name", "South Fuels")
        AddRow(TAPTypeTable, "ApCode", "RENT", "Descript", "Rent")
        AddRow(TAPTypeTable, "ApCode", "FUEL", "Descript", "Fuel")
        For Each p In {("NORTH", "N-1", #3/3/2026#, "RENT", 500.0), ("SOUTH", "S-1", #3/12/2026#, "FUEL", 120.0), ("SOUTH", "S-2", #5/1/2026#, "FUEL", 60.0)}
            AddRow(TPayableTable, "PayId", CLng(p.Item5), "Vendor", p.Item1, "InvoiceNum", p.Item2, "InvDate", p.Item3, "DueDate", p.Item3.AddDays(30), "ApCode", p.Item4, "Descript", p.Item4 & " bill",
                "Amount", p.Item5, "SubTot", p.Item5, "Total", p.Item5, "OutStand", p.Item5, "Status", "DUE")
        Next
    End Sub

    ''' <summary>Opens a report form, sets its date range (when it has one), previews (or prints) it, closes it and returns the text.</summary>
    Private Shared Function Run(f As Form, Optional fromDate As Date = #3/1/2026#, Optional toDate As Date = #3/31/2026#, Optional print As Boolean = False) As String
        ' A form already shown by the caller is used as it is, so settings made before Run, such
        ' as a chosen type, are kept.
        If f.Visible = False Then Shown(f)
        ' Controls declared WithEvents are properties in Visual Basic, so GetProperty with
        ' non-public instance flags reaches them by name.
        Dim bf = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        For Each d In {("C1DFromDate", fromDate), ("C1DToDate", toDate)}
            Dim p = f.GetType.GetProperty(d.Item1, bf)
            ' A report with no date boxes is run as it is, with no range set.
            If p IsNot Nothing Then CType(p.GetValue(f), C1.Win.C1Input.C1DateEdit).Value = d.Item2
        Next
        ' Printing returns the text the Printed helper captures; previewing returns the preview's
        ' Text.
        Dim r = If(print, Printed(AddressOf CType(f.GetType.GetProperty("btnPrint", bf).GetValue(f), Button).PerformClick),
                   Preview(AddressOf CType(f.GetType.GetProperty("btnPreview", bf).GetValue(f), Button).PerformClick).Text)
        ' Any message box shown during the run fails the test, so a report that complains cannot
        ' pass on its text alone.
        Assert.Equal("", MsgBoxes.AllText())
        f.Close()
        Return r
    End Function

    Private Shared Sub Sales()
        TestData.NewDataFile()
        SetCompany()
        AddSalesRows()
    End Sub

    ''' <summary>Types the file name into an open or save dialog and presses its Open or Save button.</summary>
    Private Shared Sub Pick(d As Form, file As String)
        ' The editable file-name box is the only combo box with DropDown style in the dialog.
        d.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
        d.Controls.OfType(Of Button).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
    End Sub

    <Fact>
    Public Sub CustomerListShowsEveryCustomerAndTheCount()
        TestData.NewDataFile()
        AddCust("ACME", "Acme Tools")
        AddCust("BETA", "Beta Foods")
        AddCust("GONE", "Gone Away Inc", False)
        Dim f = Shown(New PrCustList)
        Dim r = Preview(AddressOf f.btnPreview.PerformClick)
        ' The inactive customer is left off, and the count covers only the two active ones.
        Assert.Equal(1, r.Pages)
        Assert.Contains("CUSTOMER LIST", r.Text)
        Assert.Contains("Beta Foods", r.Text)
        Assert.DoesNotContain("Gone Away", r.Text)
        Assert.Contains("Total Customers: 2", r.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub InvoicePreviewHasEachCopyWithItsLinesTotalsAndNotes()
        TestData.NewDataFile()
        SetCompany("OffCopy", True, "ArCopy", True)
        AddCust("ACME", "Acme Tools")
        AddRow(TInvoiceTable, "Invoice", 1001L, "Cust_Id", "ACME", "InvDate", #3/2/2026#, "DueDate", #4/1/2026#, "SubTot", 150.0, "InvTotal", 150.0, "Gst", 7.5, "Total", 157.5, "InvStat", "OPEN")
        AddRow(TInvDetTable, "Invoice", 1001L, "WorkDate", #3/2/2026#, "DetType", "LABOUR", "Descript", "Replace pump seal", "Qty", 2.0, "Each", 75.0, "Price", 150.0)
        AddRow(TTransTable, "Cust_Id", "ACME", "Invoice", 1001L, "TransType", "I", "TransDate", #3/2/2026#, "Total", 157.5)
        AddRow(TInvNoteTable, "Invoice", 1001L, "Notes", "Seal kit under warranty")
        ' With the office and accounting copies switched on in the company settings, the invoice
        ' prints three times.
        Dim f = Shown(New PrInvoice(1001, Nothing, "ONE"))
        Dim r = Preview(AddressOf f.btnPreview.PerformClick)
        ' Each copy is the invoice page and the notes page, numbered 1 and 2 of 2.
        Assert.Equal(6, r.Pages)
        ' Three copies of two pages each make the six pages. Every copy ends with its own page 2
        ' of 2.
        Assert.Equal(3, Text.RegularExpressions.Regex.Matches(r.Text, "Page: 2 of +2\b").Count)
        Assert.Equal(3, Split(r.Text, "INVOICE NUMBER: 1001").Length - 1)
        For Each copy In {"CUSTOMER", "OFFICE", "ACCOUNTING"}
            Assert.Contains(copy, r.Text)
        Next
        Assert.Contains("Replace pump seal", r.Text)
        Assert.Contains("$157.50", r.Text)
        Assert.Contains("Seal kit under warranty", r.Text)
        Dim dialogs = 0
        MsgBoxes.OnDialog = Sub(d As Form)
                                dialogs += 1
                                d.DialogResult = DialogResult.Cancel
                            End Sub
        ' Print opens exactly one dialog, and cancelling it leaves the Print button enabled again.
        f.btnPrint.PerformClick()
        Assert.Equal(1, dialogs)
        Assert.True(f.btnPrint.Enabled)
        f.Close()
    End Sub

    <Fact>
    Public Sub StatementsCarryTheOpeningBalanceAndEachCustomerNumbersItsOwnPages()
        TestData.NewDataFile()
        SetCompany()
        AddStatementRows()
        Dim f = Shown(New PrState)
        f.C1DFromDate.Value = #3/1/2026#
        f.C1DToDate.Value = #3/31/2026#
        f.txtCust_Code.Text = "ACME"
        Dim one = Preview(AddressOf f.btnPreview.PerformClick)
        Assert.Equal(1, one.Pages)
        ' The January invoice is carried in as the opening balance of March.
        Assert.Matches("Balance Forward +\$100\.00", one.Text)
        ' The cheque line shows the 57.50 in brackets and the running balance after it: 100 +
        ' 157.50 − 57.50 = 200.
        Assert.Matches("Applied to Invoice #: 1001 +\(\$57\.50\) +\$200\.00", one.Text)
        Assert.Matches("BALANCE DUE: +\$200\.00", one.Text)
        Assert.DoesNotContain("Beta Foods", one.Text)
        f.txtCust_Code.Text = ""
        Dim all = Preview(AddressOf f.btnPreview.PerformClick)
        ' With no customer code given, each customer gets its own page, each numbered 1 of 1.
        Assert.Equal(2, all.Pages)
        Assert.Matches("BALANCE DUE: +\$50\.00", all.Text)
        Assert.Equal(2, Text.RegularExpressions.Regex.Matches(all.Text, "Page: 1 of +1\b").Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub StatementIsEmailedAsPdfToTheServerInSystemValues()
        TestData.NewDataFile()
        SetCompany()
        AddStatementRows()
        ' Positions the table on ACME, so the SetCols after it writes ACME's e-mail address.
        TCustomerTable.Find("CUST_ID:" & Key("ACME"), "CUSTOMER_CUSTID", False, False)
        SetCols(TCustomerTable, {"EMail", "Accounts@Acme.test"})
        Dim f = Shown(New PrState)
        f.C1DFromDate.Value = #3/1/2026#
        f.C1DToDate.Value = #3/31/2026#
        f.txtCust_Code.Text = "ACME"
        Dim subject = ""
        ' Fills in a sender, presses send, and cancels the window if it is still open after a
        ' failed send. The first attempt fails because no outgoing server is set.
        MsgBoxes.OnDialog = Sub(d As EMail)
                                subject = d.txtSubject.Text
                                d.txtFrom.Text = "office@northwind.test"
                                d.btnEmail.PerformClick()
                                If d.Visible Then d.DialogResult = DialogResult.Cancel
                            End Sub
        f.btnEmail.PerformClick()
        Assert.Contains("No outgoing server name", MsgBoxes.AllText())
        Assert.Equal("Re: Statement of Accounts", subject)
        ' The statement PDF is written to the user data folder before sending, whether the send
        ' succeeds or not.
        Assert.Matches("BALANCE DUE: +\$200\.00", PdfText(ReturnUserDataPath() & "STATE.PDF"))
        Using smtp As New SmtpListener
            TSysValueTable.First()
            ' Points the outgoing server at the local listener, on the port it was given.
            SetCols(TSysValueTable, {"SMTPServer", "127.0.0.1", "SMTPPort", CLng(smtp.Port)})
            f.btnEmail.PerformClick()
            Assert.Contains("E-Mail Sent", MsgBoxes.AllText())
            Dim mail = smtp.Received()
            ' The recipient arrives in lower case, although the address was stored mixed case.
            Assert.Contains("RCPT TO:<accounts@acme.test>", mail)
            Assert.Contains("Subject: Re: Statement of Accounts", mail)
            Assert.Contains("STATEMENT Attached in PDF format", mail)
            Assert.Contains("STATE.PDF", mail)
        End Using
        f.Close()
    End Sub

    <Fact>
    Public Sub AgingListPutsEachOutstandingAmountInItsBucket()
        TestData.NewDataFile()
        SetCompany()
        AddCust("ACME", "Acme Tools")
        ' Aged to June 30: 1001 is 10 days old, 1002 is 51 days and 1003 is 121 days. 1004 is
        ' fully paid.
        AddInvoice("ACME", 1001, #6/20/2026#, 100)
        AddInvoice("ACME", 1002, #5/10/2026#, 200)
        AddInvoice("ACME", 1003, #3/1/2026#, 300, 100)
        AddInvoice("ACME", 1004, #6/1/2026#, 50, 50)
        Dim f = Shown(New AgedAr(True))
        f.C1DToDate.Value = #6/30/2026#
        Dim detail = Preview(AddressOf f.btnPreview.PerformClick).Text
        Assert.Matches("1001 +\$100\.00 +\$100\.00 +0\.00 +0\.00 +0\.00 +\$100\.00", detail)
        ' 1002 lands in the third age column and 1003's remaining 200 in the fourth. The grand
        ' total of 600 is aged to 500 outstanding.
        Assert.Matches("1002 +\$200\.00 +0\.00 +0\.00 +\$200\.00 +0\.00 +\$200\.00", detail)
        Assert.Matches("1003 +\$300\.00 +0\.00 +0\.00 +0\.00 +\$200\.00 +\$200\.00", detail)
        ' A fully paid invoice does not appear at all.
        Assert.DoesNotContain("1004", detail)
        Assert.Matches("GRAND TOTALS: +\$600\.00 +\$100\.00 +\$0\.00 +\$200\.00 +\$200\.00 +\$500\.00", detail)
        f.ChkSummary.Checked = True
        ' The summary gives one line per customer, carrying the same aged totals as the detail.
        Assert.Matches("Acme Tools .* +\$100\.00 +\$0\.00 +\$200\.00 +\$200\.00 +\$500\.00", Preview(AddressOf f.btnPreview.PerformClick).Text)
        f.ChkSummary.Checked = False
        f.ChkOver45.Checked = True
        Dim over60 = Preview(AddressOf f.btnPreview.PerformClick).Text
        ' With this box checked, 1002 is left out. The grand totals are 1003's alone: 300 total,
        ' 200 aged and 200 outstanding.
        Assert.DoesNotContain("1002", over60)
        Assert.Matches("GRAND TOTALS: +\$300\.00 +\$200\.00 +\$200\.00", over60)
        f.Close()
    End Sub


    <Fact>
    Public Sub InvoiceDetailListShowsInvoicesWithTheirLinesAndBalances()
        Sales()
        Dim t = Run(New PrInvDet)
        ' 1001 shows SubTot 100, GST 5, total 105, and 65 outstanding after the 40 paid.
        Assert.Matches("1001 +Acme Tools +\$100\.00 +\$5\.00 .*\$105\.00 +\$65\.00", t)
        Assert.Matches("PARTS PARTS charges +\$200\.00", t)
        Assert.DoesNotContain("1003", t)
        ' Accepts the totals with or without a TOTALS label: 100 + 200 = 300, 5 + 10 = 15, 105 +
        ' 210 = 315, and 65 + 210 = 275.
        Assert.Matches("TOTALS?: *\$300\.00 +\$15\.00 .*\$315\.00 +\$275\.00|\$300\.00 +\$15\.00 .*\$315\.00 +\$275\.00", t)
    End Sub

    <Fact>
    Public Sub ClosedInvoiceListTotalsTheRangeAndADateRangeWithoutRowsIsEmpty()
        Sales()
        Dim t = Run(New PrInvList)
        Assert.Matches("1002 +\$200\.00 +\$10\.00", t)
        Assert.DoesNotContain("1003", t)
        Assert.DoesNotContain("2001", t)
        Assert.Matches("GRAND TOTALS: +\$300\.00 +\$15\.00 .*\$315\.00 +\$275\.00", t)
        ' A range with no invoices still prints the report heading, but no customer.
        Dim none = Run(New PrInvList, #1/1/2025#, #1/31/2025#)
        Assert.Contains("INVOICE LIST (CLOSED)", none)
        Assert.DoesNotContain("Acme Tools", none)
    End Sub

    <Fact>
    Public Sub OpenInvoiceListHasOnlyOpenInvoices()
        Sales()
        Dim t = Run(New PrInvOpen)
        Assert.Matches("1003 +\$80\.00", t)
        Assert.DoesNotContain("1001", t)
        Assert.Matches("GRAND TOTALS: +\$80\.00 .*\$80\.00", t)
    End Sub

    <Fact>
    Public Sub SalesByDetailTypeListsTheLinesOfTheChosenType()
        Sales()
        Dim f = Shown(New PrDetType)
        ' The type combo holds a plain ComboBox. Index 0 selects the first type, LABOUR.
        CType(f.C1CInvType.Controls(0), ComboBox).SelectedIndex = 0
        ' The form is already shown, so Run keeps the selection and only sets the dates and
        ' previews.
        Dim t = Run(f)
        Assert.Contains("Pump repair", t)
        Assert.Contains("Inspection", t)
        Assert.DoesNotContain("Seal kit", t)
        ' Both LABOUR lines count, including 2001's, whose detail date is in March: quantity 1 + 1
        ' = 2 and 100 + 50 = 150.
        Assert.Matches("GRAND TOTALS: +2\.00 +\$150\.00 +\$0\.00 +\$150\.00", t)
    End Sub

    <Fact>
    Public Sub ReceiptsSummaryAndDetailTotalTheReceiptsByPaymentType()
        Sales()
        For Each f As Form In {New PrRecSum, New PrRecDet}
            Dim t = Run(f)
            Assert.Matches("ACME +Acme Tools .*CHEQUE +123 +\$40\.00", t)
            Assert.Matches("CHEQUE +\$40\.00", t)
            Assert.Matches("TOTAL RECEIPT: +\$40\.00", t)
        Next
        ' With no payment types on file the receipts are still listed and totalled.
        TPayTypeTable.First()
        Do Until TPayTypeTable.EndOfTable
            TPayTypeTable.Delete()
        Loop
        For Each f As Form In {New PrRecSum, New PrRecDet}
            Assert.Matches("TOTAL RECEIPT: +\$40\.00", Run(f))
        Next
    End Sub

    <Fact>
    Public Sub SalesTaxSummaryAddsUpReceivablesAndPayables()
        Sales()
        AddPayableRows()
        Dim t = Run(New PrTaxSub)
        ' The three March invoices are 1001, 1002 and 1003. GST is 5 + 10 = 15.
        Assert.Matches("Total Number of Invoices: +3", t)
        Assert.Matches("GST \$\$: +\$15\.00", t)
        Assert.Matches("Total Receipts for the period \$\$: +\$40\.00", t)
        Assert.Matches("Total A/P Invoices: +2", t)
        ' Only the March bills count: N-1 (500) + S-1 (120) = 620. S-2, dated May, is excluded.
        Assert.Matches("Total Payables Paid \$\$: +\$620\.00", t)
    End Sub

    <Fact>
    Public Sub OutstandingSummaryByCustomerGivesEachBalance()
        Sales()
        Dim t = Run(New PrCustOut)
        ' ACME owes 65 + 210 = 275, which leaves the open invoice 1003 out. BETA's April invoice
        ' is included: 275 + 52.50 = 327.50.
        Assert.Matches("ACME +Acme Tools +\$275\.00", t)
        Assert.Matches("BETA +Beta Foods +\$52\.50", t)
        Assert.Matches("TOTAL Outstanding: +\$327\.50", t)
    End Sub

    <Fact>
    Public Sub PrintedReportHasTheAmountsAndTotalsOfItsPreview()
        Sales()
        ' The same report sent to the printer, with its captured text checked for the preview's
        ' figures.
        Dim t = Run(New PrCustOut, print:=True)
        Assert.Matches("ACME +Acme Tools +\$275\.00", t)
        Assert.Matches("BETA +Beta Foods +\$52\.50", t)
        Assert.Matches("TOTAL Outstanding: +\$327\.50", t)
    End Sub

    <Fact>
    Public Sub CustomerOutstandingInvoiceListStartsEachCustomerOnANewPage()
        Sales()
        Dim t = Run(New PrCustSales)
        Assert.Equal(3, Text.RegularExpressions.Regex.Matches(t, "OUTSTANDING INVOICE LIST BY CUSTOMER").Count)
        Assert.Matches("1003 +\$80\.00 .*\$80\.00 +\$80\.00", t)
        ' All four invoices are included: 105 + 210 + 80 + 52.5 = 447.50, GST 5 + 10 + 2.5 =
        ' 17.50, and outstanding 65 + 210 + 80 + 52.5 = 407.50.
        Assert.Matches("GRAND TOTALS: +\$447\.50 +\$17\.50 .*\$407\.50", t)
    End Sub

    <Fact>
    Public Sub SalesBySalespersonListsTheirInvoices()
        Sales()
        Dim t = Run(New PrSalesPerson)
        Assert.Contains("Seller, Sam", t)
        Assert.DoesNotContain("1002", t)
        ' Only 1001 has SAM as its employee: 100, 5 GST, 105, and 65 outstanding.
        Assert.Matches("GRAND TOTALS: +\$100\.00 +\$5\.00 .*\$105\.00 +\$65\.00", t)
    End Sub

    <Fact>
    Public Sub XmasListHasOnlyTheCustomersMarkedForIt()
        Sales()
        TCustomerTable.Find("CUST_ID:" & Key("BETA"), "CUSTOMER_CUSTID", False, False)
        SetCols(TCustomerTable, {"XMas", True})
        Dim t = Run(New Prxmas)
        Assert.Contains("Beta Foods", t)
        Assert.DoesNotContain("Acme Tools", t)
        Assert.Contains("Total Customers: 1", t)
    End Sub

    <Fact>
    Public Sub VendorAndPayablesListsCountTheVendorsAndTotalTheBills()
        Sales()
        AddPayableRows()
        Dim t = Run(New PrVendList)
        Assert.Matches("NORTH +North Supply", t)
        Assert.Contains("Total Vendors: 2", t)
        ' Due in April: both March bills; each list leaves out the bill of May.
        Dim due = Run(New PrPayDue, #4/1/2026#, #4/30/2026#), list = Run(New PrPayList), byType = Run(New PrPayPAT)
        Assert.Contains("RENT bill", due)
        Assert.Contains("FUEL bill", due)
        Assert.Matches("N-1 +RENT bill +\$500\.00", list)
        Assert.Matches("VENDOR TOTALS: +\$120\.00", list)
        Assert.Matches("FUEL TOTALS: +\$120\.00", byType)
        Assert.Matches("RENT TOTALS: +\$500\.00", byType)
        For Each r In {due, list, byType}
            Assert.DoesNotContain("S-2", r)
            Assert.Matches("GRAND TOTALS: +\$620\.00", r)
        Next
    End Sub

    <Fact>
    Public Sub PaymentReceiptListsTheInvoicesThePaymentWasAppliedTo()
        Sales()
        For Each a In {(1001L, 30.0), (1002L, 10.0)}
            ' Two TRANS rows share TransNo 7 and split the 40 receipt into 30 and 10.
            AddRow(TTransTable, "Cust_Id", "ACME", "Invoice", a.Item1, "TransNo", 7L, "TransType", "P", "TransDate", #3/7/2026#, "Total", -a.Item2, "PayType", "CHEQUE", "CheqNo", "123")
        Next
        AddRow(TReceiptsTable, "TransNo", 7L, "TransType", "P", "Cust_Id", "ACME", "CustName", "Acme Tools", "TransDate", #3/7/2026#, "PayType", "CHEQUE", "CheqNo", "123", "Amount", 40.0)
        Dim t = Run(New PrPayRec(7))
        Assert.Contains("Receipt #: 7", t)
        Assert.Matches("1001 +Mar 07, 2026 +123 +\$30\.00", t)
        Assert.Matches("1002 +Mar 07, 2026 +123 +\$10\.00", t)
        Assert.Matches("TOTAL PAYMENT: +\$40\.00", t)
    End Sub

    <Fact>
    Public Sub EnvelopeForACustomerAndForAVendor()
        Sales()
        AddPayableRows()
        ' The envelope report reads its layout from ENV.XML in the program folder.
        ToProgramFolder("ENV.XML")
        TCustomerTable.Find("CUST_ID:" & Key("ACME"), "CUSTOMER_CUSTID", False, False)
        SetCols(TCustomerTable, {"Addr1", "12 Mill Road", "City", "Greenwood"})
        Dim f = Shown(New Envelope("ACME", 0, "CUSTOMER", Nothing, False))
        Dim t = Printed(AddressOf f.btnPrint.PerformClick)
        Assert.Contains("Acme Tools", t)
        Assert.Contains("12 Mill Road", t)
        Assert.Contains("Greenwood", t)
        ' The company line comes from the Company setting, written by SetCompany.
        Assert.Equal("Northwind Repairs", f.C1RepEnv.Fields("CompAddr1").Text)
        Assert.True(f.C1RepEnv.Fields("CompAddr1").Font.Bold)
        f.Close()
        f = Shown(New Envelope("SOUTH", 0, "VENDOR", Nothing, False))
        MsgBoxes.OnDialog = Sub(d As Form) d.DialogResult = DialogResult.OK
        ' Checking the B5 box switches the report to the layout named B5. The print dialog is
        ' closed with OK.
        f.ChkB5.Checked = True
        f.btnPrint.PerformClick()
        Assert.Equal("South Fuels", f.C1RepEnv.Fields("Name").Text)
        Assert.Equal("B5", f.C1RepEnv.ReportName)
        f.Close()
    End Sub

    <Fact>
    Public Sub LetterIsOpenedSavedAndEmailedOnTheLetterhead()
        Sales()
        Dim letter = Path.Combine(Path.GetTempPath(), "Smith.LET")
        ' The letter is saved by a RichTextBox, so the screen opens it as rich text.
        Using box As New RichTextBox With {.Text = "Dear Mr Smith, your order has shipped."}
            box.SaveFile(letter)
        End Using
        Dim f = Shown(New PrLetterH)
        ' The open dialog is filled with the temporary letter's path and confirmed.
        MsgBoxes.OnDialog = Sub(d As Form) Pick(d, letter)
        UserClick(f.TBOpenFile)
        Assert.Contains("your order has shipped", f.RLetter.Text)
        MsgBoxes.OnDialog = Sub(d As Form) d.DialogResult = DialogResult.Cancel
        ' The e-mail window is cancelled, but the PDF it attaches has already been written to the
        ' user data folder.
        UserClick(f.TBEMail)
        Dim pdf = PdfText(ReturnUserDataPath() & "LETDOC.PDF")
        Assert.Contains("Northwind Repairs", pdf)
        Assert.Contains("Dear Mr Smith, your order has shipped.", pdf)
        f.RLetter.Text = "Second draft"
        Dim saved = Path.Combine(Path.GetTempPath(), "Draft.LET")
        ' The save dialog is given a new temporary path, and the file written there must hold the
        ' changed text.
        MsgBoxes.OnDialog = Sub(d As Form) Pick(d, saved)
        UserClick(f.TBSave)
        Assert.Contains("Second draft", File.ReadAllText(saved))
        f.Close()
    End Sub
End Class

''' <summary>A one-message SMTP server on 127.0.0.1 that records the conversation.</summary>
Friend Class SmtpListener
    Implements IDisposable
    ''' <summary>
    ''' Port 0 lets the system pick a free port. Port reads the chosen one back from the listener.
    ''' </summary>
    Private ReadOnly Listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
    Private ReadOnly Log As New Text.StringBuilder
    Private ReadOnly Worker As Threading.Thread

    Public Sub New()
        Listener.Start()
        ' A background thread, so a client that never connects cannot keep the test process alive.
        Worker = New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
        Worker.Start()
    End Sub

    Public ReadOnly Property Port As Integer
        Get
            Return CType(Listener.LocalEndpoint, Net.IPEndPoint).Port
        End Get
    End Property

    Private Sub Serve()
        ' Serves exactly one client. AutoFlush sends each reply as soon as it is written, with
        ' SMTP's CRLF line ends.
        Using client = Listener.AcceptTcpClient(), stream = client.GetStream(), reader As New StreamReader(stream), writer As New StreamWriter(stream) With {.AutoFlush = True, .NewLine = vbCrLf}
            writer.WriteLine("220 test")
            Dim inData = False
            Do
                Dim line = reader.ReadLine()
                If line Is Nothing Then Exit Do
                SyncLock Log
                    Log.AppendLine(line)
                End SyncLock
                ' After DATA, every line is the message itself and is only logged, until a lone
                ' "." ends it.
                If inData Then
                    If line = "." Then inData = False : writer.WriteLine("250 queued")
                ElseIf line.StartsWith("DATA") Then
                    inData = True : writer.WriteLine("354 go on")
                ElseIf line.StartsWith("QUIT") Then
                    writer.WriteLine("221 bye") : Exit Do
                Else
                    ' Every other command is accepted with 250, so any client sequence up to QUIT
                    ' goes through.
                    writer.WriteLine("250 ok")
                End If
            Loop
        End Using
    End Sub

    ''' <summary>Everything the client sent, once it has quit.</summary>
    Public Function Received() As String
        ' Waits up to ten seconds for the client to quit. If it has not, the log is returned as it
        ' stands.
        Worker.Join(10000)
        SyncLock Log
            Return Log.ToString
        End SyncLock
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stops listening; the thread is not joined here.
        Listener.Stop()
    End Sub
End Class
