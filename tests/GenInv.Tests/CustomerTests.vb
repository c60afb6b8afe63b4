Imports System.Text.RegularExpressions

''' <summary>Customer maintenance (FrmCust and the dialogs it opens), Global › Change Customer Code
''' and Payables › Payables Type.</summary>
Public Class CustomerTests
    Private Shared Sub AddCust(code As String, name As String)
        AddRow(TCustomerTable, "Cust_Id", code, "Company", name)
    End Sub

    ''' <summary>An invoice of nTotal with nPaid received, as posting and a payment leave it in INVOICE and TRANS.</summary>
    Private Shared Sub AddInv(code As String, nInv As Long, dInv As Date, nTotal As Double, nPaid As Double)
        ' OutStand is the total less the amount paid, and Status is "DUE " (with a trailing blank,
        ' four characters like "PAID") while anything is owed; e.g. 80 with 30 paid gives OutStand
        ' 50 and "DUE ".
        AddRow(TInvoiceTable, "Invoice", nInv, "Cust_Id", code, "InvDate", dInv, "InvTotal", nTotal, "Total", nTotal, "OutStand", nTotal - nPaid,
               "Status", If(nPaid < nTotal, "DUE ", "PAID"), "Void", False, "BadDebt", False)
        For Each tr In {("I", nTotal), ("P", -nPaid)}
            AddRow(TTransTable, "Cust_Id", code, "Invoice", nInv, "TransType", tr.Item1, "TransDate", dInv, "Total", tr.Item2)
        Next
    End Sub

    ''' <summary>Customers ABC (invoices of 100 unpaid, 80 with 30 paid and 20 paid) and XYZ (500
    ''' unpaid), and FrmCust shown with ABC selected.</summary>
    Private Shared Function CustomersWithInvoices() As FrmCust
        ' ABC owes 100 on 1001 and 50 on 1002, 150 in all. 1003 is settled and 1004 belongs to
        ' XYZ, so tests that act on the selected customer should touch only 1001 and 1002.
        TestData.NewDataFile()
        AddCust("ABC", "Alpha Co")
        AddCust("XYZ", "Zeta Ltd")
        AddInv("ABC", 1001, #1/10/2026#, 100, 0)
        AddInv("ABC", 1002, #1/5/2026#, 80, 30)
        AddInv("ABC", 1003, #1/7/2026#, 20, 20)
        AddInv("XYZ", 1004, #1/1/2026#, 500, 0)
        Dim f = Shown(New FrmCust)
        f.DbGCust.Row = Codes(f.DbGCust).IndexOf("ABC")
        Return f
    End Function

    ''' <summary>Opens the report from the menu, previews it and returns the text of its pages (through a PDF export).</summary>
    Private Shared Function Report(item As MenuItem) As String
        ' The dialog's buttons are clicked through BeginInvoke, so the clicks are queued on the
        ' message loop instead of running inside the handler call. Runs of whitespace in the page
        ' text collapse to one space, so the tests' patterns can span lines and columns.
        Return Regex.Replace(Preview(AddressOf item.PerformClick, Sub(d) d.BeginInvoke(New Action(Sub()
                                                                                          CType(d.Controls("btnPreview"), Button).PerformClick()
                                                                                          CType(d.Controls("btnExit"), Button).PerformClick()
                                                                                      End Sub))).Text, "\s+", " ")
    End Function

    Private Shared Function BadDebt(nInv As Long) As Boolean
        ' The flag is read from whichever row the search leaves current in TInvoiceTable.
        TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False)
        Return GetBooleanData(TInvoiceTable, "BadDebt")
    End Function

    Private Shared Function Has(t As VistaDB.DDA.IVistaDBTable, index As String, code As String) As Boolean
        Return t.Find("CUST_ID:" & Key(code), index, True, False)
    End Function

    <Fact>
    Public Sub CustomersAreFoundByCodeAndByNameAndAllListed()
        TestData.NewDataFile()
        ' Codes and company names run in opposite orders (ABC is Zeta Ltd, XYZ is Alpha Co), so
        ' the first assertion shows the full list is ordered by company name, not by code.
        AddCust("ABC", "Zeta Ltd")
        AddCust("ABD", "Beta Inc")
        AddCust("XYZ", "Alpha Co")
        Dim f = Shown(New FrmCust)
        Assert.Equal({"XYZ", "ABD", "ABC"}, Codes(f.DbGCust))
        ' A lower-case partial code matches both ABC and ABD, which then appear in code order; the
        ' name search "be" matches only Beta Inc.
        f.txtSchCode.Text = "ab"
        f.ValidateChildren()
        Assert.Equal({"ABC", "ABD"}, Codes(f.DbGCust))
        f.txtSchCode.Clear()
        f.txtSchName.Text = "be"
        f.ValidateChildren()
        Assert.Equal({"ABD"}, Codes(f.DbGCust))
        ' Browse brings back the full, name-ordered list after the searches.
        f.btnBrowse.PerformClick()
        Assert.Equal({"XYZ", "ABD", "ABC"}, Codes(f.DbGCust))
        f.Close()
    End Sub

    <Fact>
    Public Sub CancelOnTheListsDatabaseErrorEndsTheRetries()
        TestData.NewDataFile()
        Dim cName = SysVar.iDataFileName
        SysVar.iDataFileName = "MISSING.VDB5"
        ' Should the retries go on, the file comes back after the third error, so the test ends.
        Dim t As New Timer With {.Interval = 50, .Enabled = True}
        ' A Windows Forms timer ticks only while messages are pumped, as they are during a message
        ' box. It restores the real file name once three boxes have been shown.
        AddHandler t.Tick, Sub() If MsgBoxes.Texts.Count >= 3 Then SysVar.iDataFileName = cName
        MsgBoxes.Watch()
        MsgBoxes.Answers.Enqueue(DialogResult.Cancel)
        Dim f As New FrmCust
        f.Show()
        t.Dispose()
        ' The name is put back whatever happened, so later steps and tests open the real file.
        SysVar.iDataFileName = cName
        ' Exactly one message box means the Cancel answer stopped the retries at the first error.
        Assert.Single(MsgBoxes.Texts)
        f.Close()
    End Sub

    <Fact>
    Public Sub CustomersAreAddedWithDefaultsEditedAndViewed()
        TestData.NewDataFile()
        TSysValueTable.First()
        ' These system values feed the new customer's defaults: province ON and due days 30, while
        ' only the first three digits of the phone, 416, end up in its Phone.
        SetCols(TSysValueTable, {"Province", "ON", "Phone", "4169990000", "DueDays", 30.0})
        AddCust("ABC", "Alpha Co")
        Dim f = Shown(New FrmCust)
        ' The first save uses "abc", which clashes with the existing ABC despite the case and must
        ' be refused. The second save, with a new code, goes through.
        MsgBoxes.OnDialog = Sub(d As CustEdit)
                                d.txtCustId.Text = "abc"
                                d.btnSave.PerformClick()
                                d.txtCustId.Text = "new1"
                                d.txtCompany.Text = "New One Ltd"
                                d.tdbCellNo.Value = "4165551234"
                                d.C1NCrLimit.Value = 2500.0
                                d.ChkXMas.Checked = True
                                d.btnSave.PerformClick()
                            End Sub
        f.btnAdd.PerformClick()
        Assert.Contains("Customer Code Already on File", MsgBoxes.AllText())
        ' The code is stored in upper case (new1 becomes NEW1), and the new customer is the grid's
        ' current row, whose column 0 holds the code.
        Assert.Equal("NEW1", f.DbGCust(f.DbGCust.Bookmark, 0).ToString.Trim)
        Assert.True(TCustomerTable.Find("CUST_ID:" & Key("NEW1"), "CUSTOMER_CUSTID", False, False))
        ' Country Canada and the Active and ChgPst flags end up set even though the dialog never
        ' touches them.
        Assert.Equal({"New One Ltd", "ON", "Canada", "416", "4165551234"}, {"Company", "Province", "Country", "Phone", "CellNo"}.Select(Function(c) GetStrData(TCustomerTable, c).ToString.Trim))
        Assert.Equal({30.0, 2500.0}, {GetDoubleData(TCustomerTable, "DueDays"), GetDoubleData(TCustomerTable, "CrLimit")})
        Assert.True(GetBooleanData(TCustomerTable, "XMas") And GetBooleanData(TCustomerTable, "Active") And GetBooleanData(TCustomerTable, "ChgPst"))
        MsgBoxes.OnDialog = Sub(d As CustEdit)
                                d.txtCompany.Text = "New One Inc"
                                d.btnSave.PerformClick()
                            End Sub
        f.btnEdit.PerformClick()
        Assert.Equal("New One Inc", f.DbGCust(f.DbGCust.Bookmark, 1).ToString.Trim)
        f.Close()
        ' VIEW mode shows the saved values but leaves the fields disabled and the Save button
        ' hidden.
        Dim v = Shown(New CustEdit("NEW1", False, "VIEW"))
        Assert.Equal({"New One Inc", "4165551234"}, {v.txtCompany.Text, v.tdbCellNo.Value})
        Assert.False(v.txtCompany.Enabled Or v.ChkXMas.Enabled Or v.btnSave.Visible)
        v.Close()
    End Sub

    <Fact>
    Public Sub CustomerWithInvoicesIsNotDeleted()
        Dim f = CustomersWithInvoices()
        AddCust("NONE", "No Invoices Ltd")
        ' ABC, still selected, has invoices, so the first delete is refused; NONE has none and is
        ' removed.
        f.btnDel.PerformClick()
        Assert.Contains("Invoices on File for Customer Selected. Cannot Delete!", MsgBoxes.AllText())
        f.btnBrowse.PerformClick()
        f.DbGCust.Row = Codes(f.DbGCust).IndexOf("NONE")
        f.btnDel.PerformClick()
        Assert.Equal({"ABC", "XYZ"}, Codes(f.DbGCust))
        Assert.Contains("Customer Record Deleted!", MsgBoxes.AllText())
        f.Close()
    End Sub

    <Fact>
    Public Sub BalanceListsTheInvoicesStillOwed()
        Dim f = CustomersWithInvoices()
        Dim rows As List(Of String) = Nothing, owe = ""
        MsgBoxes.OnDialog = Sub(d As DispBal)
                                ' Column 0 of each grid row is the invoice number and column 3 the
                                ' amount still owed.
                                rows = Enumerable.Range(0, d.DbGBal.Splits(0).Rows.Count).Select(Function(i) d.DbGBal(i, 0).ToString & " " & d.DbGBal(i, 3).ToString).ToList()
                                owe = d.lblOwe.Text
                                d.btnExit.PerformClick()
                            End Sub
        f.mnuCustOutBal.PerformClick()
        ' 1003 is fully paid and 1004 belongs to XYZ, so only 1001 (100) and 1002 (80 less 30
        ' paid, 50) are owed, 150 in all.
        Assert.Equal({"1001 100", "1002 50"}, rows)
        Assert.Equal("Total Outstanding: $150.00", owe)
        f.Close()
    End Sub

    <Fact>
    Public Sub BadDebtIsMarkedAndRemovedOnTheOpenInvoices()
        Dim f = CustomersWithInvoices()
        MsgBoxes.OnDialog = Sub(d As CustBDebt) d.btnSave.PerformClick()
        f.mnuCustBadDebt.PerformClick()
        ' Saving without Remove marks each invoice of ABC that still has money owing; the paid
        ' 1003 and XYZ's 1004 stay unmarked. With Remove checked, the same invoices are cleared
        ' again.
        Assert.Equal({True, True, False, False}, {1001, 1002, 1003, 1004}.Select(Function(n) BadDebt(n)))
        MsgBoxes.OnDialog = Sub(d As CustBDebt)
                                d.ChkRemove.Checked = True
                                d.btnSave.PerformClick()
                            End Sub
        f.mnuCustBadDebt.PerformClick()
        Assert.False(BadDebt(1001) Or BadDebt(1002))
        f.Close()
    End Sub

    <Fact>
    Public Sub EnvelopeIsAddressedToTheSelectedCustomer()
        Dim f = CustomersWithInvoices()
        StoreLogo()
        ToProgramFolder("ENV.XML")
        Dim name = ""
        ' The handler sees every dialog that opens. Any dialog other than the envelope is closed
        ' with OK. The envelope's print runs from the message loop, after which the printed Name
        ' field is read.
        MsgBoxes.OnDialog = Sub(d As Form)
                                Dim env = TryCast(d, Envelope)
                                If env Is Nothing Then
                                    d.DialogResult = DialogResult.OK
                                    Return
                                End If
                                env.BeginInvoke(New Action(Sub()
                                                               env.btnPrint.PerformClick()
                                                               name = env.C1RepEnv.Fields("Name").Text
                                                               env.DialogResult = DialogResult.OK
                                                           End Sub))
                            End Sub
        f.mnuCustEnvelope.PerformClick()
        Assert.Equal("Alpha Co", name)
        f.Close()
    End Sub

    <Fact>
    Public Sub OutstandingListsTotalTheCustomersOpenInvoicesAndByDateKeepARunningTotal()
        Dim f = CustomersWithInvoices()
        Dim text = Report(f.mnuCustPrintOutStandingList)
        ' For each invoice, the list shows the total and the amount owed; the customer totals are
        ' 100 + 80 = 180 billed and 100 + 50 = 150 owed.
        Assert.Matches("1001 .*\$100\.00 \$100\.00 .*1002 .*\$80\.00 \$50\.00 +CUSTOMER TOTALS: .*\$180\.00 \$150\.00", text)
        Dim byDate = Report(f.mnuCustPrintOutStandingListByInvDate)
        ' By invoice date, 1002 (5 January) comes before 1001 (10 January), and the last column
        ' runs 50, then 50 + 100 = 150.
        Assert.Matches("1002 +\$80\.00 \$50\.00 \$50\.00 .*1001 +\$100\.00 \$100\.00 \$150\.00 +CUSTOMER TOTALS: \$180\.00 \$150\.00", byDate)
        ' Paid 1003 and XYZ's 1004 appear in neither list.
        For Each t In {text, byDate}
            Assert.DoesNotContain("1003", t)
            Assert.DoesNotContain("1004", t)
        Next
        f.Close()
    End Sub

    <Fact>
    Public Sub GridLayoutIsKeptForTheUser()
        TestData.NewDataFile()
        AddCust("ABC", "Alpha Co")
        Dim f = Shown(New FrmCust)
        ' Widening a column marks the layout as changed, so closing the form asks whether to save
        ' it.
        CType(f.DbGCust.Controls(0), DataGridView).Columns("COMPANY").Width = 222
        f.Close()
        Assert.Contains("Grid Layout changed. Save Changes?", MsgBoxes.AllText())
        ' With CUSTOMER.TXT gone the width still comes back as 222, so the saved layout does not
        ' depend on that file.
        File.Delete(ReturnUserDataPath() & "CUSTOMER.TXT")
        f = Shown(New FrmCust)
        Assert.Equal(222, CType(f.DbGCust.Controls(0), DataGridView).Columns("COMPANY").Width)
        f.Close()
    End Sub

    <Fact>
    Public Sub PayablesTypesAreListedAddedEditedAndDeletedUnlessInUse()
        TestData.NewDataFile()
        ' A payable that uses RENT, so the RENT type cannot be deleted later.
        AddRow(TPayableTable, "ApCode", "RENT")
        Dim f = Shown(New FrmApType)
        For Each code In {"RENT", "FUEL"}
            MsgBoxes.OnDialog = Sub(d As EditApCode)
                                    d.txtApCode.Text = code
                                    d.txtDescript.Text = "Monthly " & code
                                    d.btnSave.PerformClick()
                                End Sub
            f.btnAdd.PerformClick()
        Next
        ' Types are listed in code order, and the last one added, FUEL, becomes the current row.
        Assert.Equal({"FUEL", "RENT"}, Codes(f.DbGPType))
        Assert.Equal("FUEL", f.DbGPType(f.DbGPType.Bookmark, 0).ToString.Trim)
        MsgBoxes.OnDialog = Sub(d As EditApCode)
                                ' A duplicate FUEL is refused on save, then the dialog is
                                ' cancelled.
                                d.txtApCode.Text = "FUEL"
                                d.btnSave.PerformClick()
                                d.btnCancel.PerformClick()
                            End Sub
        f.btnAdd.PerformClick()
        Assert.Contains("Payable Type Already on File", MsgBoxes.AllText())
        MsgBoxes.OnDialog = Sub(d As EditApCode)
                                d.txtDescript.Text = "Fuel and oil"
                                d.btnSave.PerformClick()
                            End Sub
        f.btnEdit.PerformClick()
        Assert.Equal("Fuel and oil", f.DbGPType(f.DbGPType.Bookmark, 1).ToString.Trim)
        ' FUEL, still current and unused, is deleted; RENT is refused because of the payable added
        ' at the start.
        f.btnDel.PerformClick()
        f.DbGPType.Row = Codes(f.DbGPType).IndexOf("RENT")
        f.btnDel.PerformClick()
        Assert.Equal({"RENT"}, Codes(f.DbGPType))
        Assert.Contains("Payable Type Record Linked to Payable Records. Cannot Delete!", MsgBoxes.AllText())
        f.Close()
    End Sub

    <Fact>
    Public Sub ChangeCustomerCodeRewritesEveryTable()
        TestData.NewDataFile()
        AddCust("OLD", "Old Name Ltd")
        AddCust("TAKEN", "Taken Inc")
        AddInv("OLD", 1001, #1/5/2026#, 100, 40)
        AddRow(TOffSetTable, "Cust_Id", "OLD")
        AddRow(TReceiptsTable, "Cust_Id", "OLD")
        Dim f = Shown(New CustChg)
        f.txtFromCust.Text = "OLD"
        f.txtToCust.Text = "TAKEN"
        f.btnMerge.PerformClick()
        Assert.Contains("To Customer Code already on file", MsgBoxes.AllText())
        ' A lower-case new code is accepted and stored as NEW.
        f.txtToCust.Text = "new"
        f.btnMerge.PerformClick()
        ' Skip(1) drops the earlier "already on file" message; the change then asks twice for
        ' confirmation before reporting completion.
        Assert.Equal({"Cannot Reverse this procedure. Change Customer Code?", "Are You Sure?", "Customer Code Change Complete"}, MsgBoxes.Texts.Skip(1))
        Assert.Equal("Old Name Ltd", GetCustomerName("NEW").Trim)
        ' Each table is searched through its customer index: NEW must be found and OLD no longer
        ' found, so every row has moved.
        For Each t In {(TCustomerTable, "CUSTOMER_CUSTID"), (TInvoiceTable, "INVOICE_CUSTINV"), (TTransTable, "TRANS_CUSTID"), (TOffSetTable, "OFFSET_CUSTID"), (TReceiptsTable, "RECEIPTS_CUSTID")}
            Assert.True(Has(t.Item1, t.Item2, "NEW"), t.Item2)
            Assert.False(Has(t.Item1, t.Item2, "OLD"), t.Item2)
        Next
        f.Close()
    End Sub
End Class
