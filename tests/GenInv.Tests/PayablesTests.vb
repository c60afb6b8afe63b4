Imports C1.C1Preview

''' <summary>The Payables menu (invoices, vendors, payments, cheques, reversals), the payables
''' reports and the fax cover sheet.</summary>
Public Class PayablesTests
    ''' <summary>
    ''' Writes one VENDOR row with only a code and a name; the tests below need nothing more of a
    ''' vendor than that it exists.
    ''' </summary>
    Private Shared Sub AddVendor(code As String, name As String)
        AddRow(TVendorTable, "Vendor", code, "Name", name)
    End Sub

    ''' <summary>A DUE payable invoice as the Payable form leaves it; returns its PayId.</summary>
    Private Shared Function AddPayable(vendor As String, inv As String, dInv As Date, nTotal As Double) As Long
        ' The new row takes its PayId from ReturnPayableId, the same source the tests expect the
        ' Payable form to use. The first invoice in a new data file is then found as PAYID:1.
        Dim nId = ReturnPayableId()
        ' DueDate equals InvDate, so the invoice is due from the day it is dated. OutStand starts
        ' at the full Total with nothing paid.
        AddRow(TPayableTable, "PayId", nId, "Vendor", vendor, "InvoiceNum", inv, "InvDate", dInv, "DueDate", dInv, "Total", nTotal, "Amt_Paid", 0.0, "OutStand", nTotal, "Status", "DUE")
        Return nId
    End Function

    ''' <summary>
    ''' Fails the test if the PayId is not on file. Otherwise it reads Status, Amt_Paid and OutStand
    ''' of the found row, so the callers can compare all three in one Assert.Equal.
    ''' </summary>
    Private Shared Function Payable(nId As Long) As (Status As String, Paid As Double, Out As Double)
        Assert.True(TPayableTable.Find("PAYID:" & nId, "PAYABLE_PAYID", False, False))
        Return (GetStrData(TPayableTable, "Status"), GetDoubleData(TPayableTable, "Amt_Paid"), GetDoubleData(TPayableTable, "OutStand"))
    End Function

    <Fact>
    Public Sub DollTextWritesTheChequeAmountInWords()
        ' The cents are always two digits over 100, as in 07/100 and 00/100. An amount under a
        ' dollar still says zero dollars.
        Assert.Equal("one thousand two hundred thirty-four dollars and 56/100", DollText.Write_Num(1234.56))
        Assert.Equal("two million fifteen thousand one dollars and 07/100", DollText.Write_Num(2015001.07))
        Assert.Equal("zero dollars and 40/100", DollText.Write_Num(0.4))
    End Sub

    <Fact>
    Public Sub PayableInvoicesAreEnteredChangedAndDeletedUntilPaid()
        TestData.NewDataFile()
        AddVendor("ACME", "Acme Supply")
        Dim f = Shown(New Payable)
        f.txtVendor.Text = "acme"
        f.ValidateChildren()
        Assert.Equal("Acme Supply", f.lblVendor.Text)
        f.txtInvoice.Text = "A-100"
        f.C1DInvDate.Value = #3/1/2024#
        f.C1NAmount.Value = 100
        f.C1NFreight.Value = 10
        f.C1NGst.Value = 5.5
        f.btnSave.PerformClick()
        Assert.True(TPayableTable.Find("PAYID:1", "PAYABLE_PAYID", False, False))
        ' SubTot is the amount plus freight (100 + 10 = 110). Total adds the GST on top (110 + 5.5
        ' = 115.5).
        Assert.Equal(110.0, GetDoubleData(TPayableTable, "SubTot"))
        Assert.Equal(115.5, GetDoubleData(TPayableTable, "Total"))
        ' Status compares as "DUE " with a trailing space, four characters wide like "PAID", in
        ' every Payable tuple in this class.
        Assert.Equal(("DUE ", 0.0, 115.5), Payable(1))
        Assert.Equal(1, f.DbGPay.Splits(0).Rows.Count)

        ' the same invoice number, vendor and date again is refused
        f.txtInvoice.Text = "A-100"
        f.C1DInvDate.Value = #3/1/2024#
        f.btnSave.PerformClick()
        ' The duplicate check matches on invoice number, vendor and date together. The grid still
        ' holds one row afterwards.
        Assert.Contains("already on file", MsgBoxes.AllText())
        Assert.Equal(1, f.DbGPay.Splits(0).Rows.Count)

        ' changed: the new amount and outstanding balance
        f.DbGPay.Row = 0
        f.btnEdit.PerformClick()
        Assert.Equal("A-100", f.txtInvoice.Text)
        f.C1NAmount.Value = 200
        f.btnSave.PerformClick()
        ' Editing recomputes the whole total: 200 + 10 + 5.5 = 215.5. Nothing is paid, so all of
        ' it is outstanding.
        Assert.Equal(("DUE ", 0.0, 215.5), Payable(1))

        ' once a payment exists it can be neither changed nor deleted
        AddRow(TPayDetTable, "PayId", 1L)
        f.DbGPay.Row = 0
        f.btnEdit.PerformClick()
        f.btnDel.PerformClick()
        ' Edit and Delete each show the refusal once, hence two matching texts.
        Assert.Equal(2, MsgBoxes.Texts.Where(Function(t) t.Contains("Cannot Change or Delete")).Count)
        ' The refused edit loads nothing into the fields, so the invoice box stays empty.
        Assert.Equal("", f.txtInvoice.Text)
        ' Once the payment row is gone, the same Delete goes through.
        TPayDetTable.First()
        TPayDetTable.Delete()
        f.btnDel.PerformClick()
        Assert.False(TPayableTable.Find("PAYID:1", "PAYABLE_PAYID", False, False))
        f.Close()
    End Sub

    <Fact>
    Public Sub VendorsAreAddedSearchedEditedAndDeletedUnlessInUse()
        TestData.NewDataFile()
        Dim f = Shown(New FrmVendor)
        ' The third entry reuses the code ACME, so it is refused as a duplicate. The grid is left
        ' with two vendors, listed by code.
        For Each v In {("BETA", "Beta Paper"), ("ACME", "Acme Supply"), ("ACME", "Other")}
            f.btnAdd.PerformClick()
            f.txtVendor.Text = v.Item1
            f.txtName.Text = v.Item2
            f.btnSave.PerformClick()
        Next
        Assert.Contains("Duplicate Vendor Code", MsgBoxes.AllText())
        Assert.Equal({"ACME", "BETA"}, Codes(f.DbGVend))
        ' Validating the name search box filters the grid to names matching "be", which leaves
        ' only Beta Paper.
        f.txtSchName.Text = "be"
        f.ValidateChildren()
        Assert.Equal({"BETA"}, Codes(f.DbGVend))
        ' Browse brings back the full list, so row 1 is BETA again for the edit below.
        f.btnBrowse.PerformClick()

        f.DbGVend.Row = 1
        f.btnEdit.PerformClick()
        Assert.Equal("Beta Paper", f.txtName.Text)
        ' The vendor code cannot be changed while editing, since it is the record's key.
        Assert.False(f.txtVendor.Enabled)
        f.txtCity.Text = "Toronto"
        f.btnSave.PerformClick()
        Assert.True(TVendorTable.Find("VENDOR:" & Key("BETA"), "VENDOR_VENDOR", False, False))
        Assert.Equal("Toronto", GetStrData(TVendorTable, "City").Trim)
        ' the envelope screen reads the company logo from the user data folder
        If Not File.Exists(ReturnUserDataPath() & "Logo.Bmp") Then
            Using logo As New Bitmap(1, 1)
                logo.Save(ReturnUserDataPath() & "Logo.Bmp")
            End Using
        End If
        Dim env = ""
        ' Records the caption of the envelope dialog and closes it with No, so nothing is printed.
        MsgBoxes.OnDialog = Sub(d As Form)
                                env = d.Text
                                d.DialogResult = DialogResult.No
                            End Sub
        f.btnEnv.PerformClick()
        Assert.Equal("Print Vendor Address on Envelope", env)

        ' An invoice for ACME ties that vendor to a payable, so deleting ACME is refused. BETA,
        ' with none, is deleted.
        AddPayable("ACME", "A1", Today, 10)
        f.DbGVend.Row = 0
        f.btnDel.PerformClick()
        Assert.Contains("Linked to Payable Records", MsgBoxes.AllText())
        f.DbGVend.Row = 1
        f.btnDel.PerformClick()
        Assert.Equal({"ACME"}, Codes(f.DbGVend))
        f.Close()
    End Sub

    ''' <summary>Vendor ACME owing 100 (A1) and 250 (A2) now, and 75 (A3) due in ten days.</summary>
    Private Shared Function PayScreen() As (f As APPay, a As Long, b As Long)
        TestData.NewDataFile()
        AddRow(TVendorTable, "Vendor", "ACME", "Name", "Acme Supply", "Addr1", "9 Dock Road", "City", "Hamilton")
        Dim a = AddPayable("ACME", "A1", Today.AddDays(-20), 100)
        Dim b = AddPayable("ACME", "A2", Today.AddDays(-10), 250)
        AddPayable("ACME", "A3", Today.AddDays(10), 75)
        Dim f = Shown(New APPay)
        f.txtVendor.Text = "ACME"
        f.ValidateChildren()
        Return (f, a, b)
    End Function

    <Fact>
    Public Sub PaymentIsDistributedPostedOnlyWhenItBalancesAndReversed()
        Dim p = PayScreen()
        Dim f = p.f
        ' Only the two invoices already due count: 100 + 250 = 350. A3, due in ten days, is left
        ' out.
        Assert.Equal("Total Outstanding: $350.00", f.LblOwe.Text)
        f.C1NAmount.Text = "300"
        f.btnDistribute.PerformClick()
        ' Distributing 300 lists only the invoices already due.
        Assert.Equal({"A1", "A2"}, Codes(f.DbGPay))
        f.btnPayAll.PerformClick()
        ' Pay All fills the invoices in order until the payment runs out: 100 to A1, then the
        ' remaining 200 to A2. Column 4 holds the applied amount.
        Assert.Equal({100.0, 200.0}, {CDbl(f.DbGPay(0, 4)), CDbl(f.DbGPay(1, 4))})
        f.DbGPay.Row = 1
        ' Pay One on a row that is already paid clears it to 0. That leaves 100 applied against a
        ' 300 payment, so the post is refused.
        f.btnPayOne.PerformClick()
        Assert.Equal(0.0, CDbl(f.DbGPay(1, 4)))
        f.btnPost.PerformClick()
        Assert.Contains("do not Balance", MsgBoxes.AllText())
        Assert.False(TPayCashTable.Find("PAYTRANS:1", "PAYCASH_PAYTRANS", False, False))

        ' 260 is more than A2's 250 outstanding, so it is refused with a message.
        TypeInto(f.DbGPay, 1, 4, "260")
        Assert.Contains("greater then Amount Outstanding", MsgBoxes.AllText())
        TypeInto(f.DbGPay, 1, 4, "200")
        ' An applied amount changed to another gives its old amount back first.
        TypeInto(f.DbGPay, 1, 4, "150")
        ' The old amount comes back before the new one is taken: 300 − 100 − 150 = 50 left to
        ' apply. Subtracting 150 from what remained after the old 200 would have given −150
        ' instead.
        Assert.Equal("$50.00", f.lblApply.Text)
        TypeInto(f.DbGPay, 1, 4, "200")
        ' An invoice locked by another user stops the post before anything is written, and the
        ' invoices locked before it are released.
        Dim other = LockedElsewhere("PAYABLE", "PAYABLE_PAYID", "PAYID:" & p.b)
        f.btnPost.PerformClick()
        Assert.Contains("Payment NOT posted", MsgBoxes.AllText())
        ' No PAYDET row exists, and A1 keeps its full 100 outstanding. So A1, locked before A2 in
        ' the same post, was not written.
        Assert.False(TPayDetTable.Find("PAYTRANS:1", "PAYDET_PAYTRANS", False, False))
        Assert.Equal(("DUE ", 0.0, 100.0), Payable(p.a))
        other.Close()
        ' Locking A1 from another connection succeeds, which shows the failed post released A1's
        ' lock.
        LockedElsewhere("PAYABLE", "PAYABLE_PAYID", "PAYID:" & p.a).Close()
        f.btnPost.PerformClick()
        Assert.Contains("Post Payable Payment Entered?", MsgBoxes.AllText())
        Assert.True(TPayCashTable.Find("PAYTRANS:1", "PAYCASH_PAYTRANS", False, False))
        Assert.Equal(300.0, GetDoubleData(TPayCashTable, "Amount"))
        Assert.Equal(("PAID", 100.0, 0.0), Payable(p.a))
        ' A2 has 200 of its 250 paid. It stays DUE with 50 outstanding.
        Assert.Equal(("DUE ", 200.0, 50.0), Payable(p.b))
        f.Close()

        ' Reversed, the payment makes its invoices due again.
        Dim r = Shown(New ApRev)
        r.txtSchVendor.Text = "ACME"
        r.ValidateChildren()
        Assert.Equal(1, r.DbGPayCash.Splits(0).Rows.Count)
        Dim paid = 0
        ' The detail window of the payment shows one PAYDET row for each invoice paid, two here.
        ' It is closed with OK.
        MsgBoxes.OnDialog = Sub(d As Form)
                                paid = CType(d, ApVDet).DbGPayDet.Splits(0).Rows.Count
                                d.DialogResult = DialogResult.OK
                            End Sub
        r.DbGPayCash.Row = 0
        r.btnView.PerformClick()
        Assert.Equal(2, paid)
        r.btnReverse.PerformClick()
        Assert.Contains("Payable Payment Reversed", MsgBoxes.AllText())
        ' The reversed payment leaves the list, and both invoices return to their full outstanding
        ' amounts.
        Assert.Equal(0, r.DbGPayCash.Splits(0).Rows.Count)
        Assert.Equal(("DUE ", 0.0, 100.0), Payable(p.a))
        Assert.Equal(("DUE ", 0.0, 250.0), Payable(p.b))
        Assert.False(TPayDetTable.Find("PAYTRANS:1", "PAYDET_PAYTRANS", False, False))
        r.Close()
    End Sub

    <Fact>
    Public Sub ChequeIsPrintedWithTheAmountInWordsWhereTheLayoutPutsIt()
        Dim p = PayScreen()
        Dim f = p.f
        ' 350 covers A1 (100) and A2 (250) exactly, so Pay All applies all of it.
        f.C1NAmount.Text = "350"
        f.btnDistribute.PerformClick()
        f.btnPayAll.PerformClick()
        ' as FrmMain leaves them for a data file without a licence, and the layout in the data folder
        SysVar.iLicCode = ""
        File.Copy(Built("CHEQ_JALDANIX.XML"), SysVar.iDataFilePath & "CHEQ_JALDANIX.XML")
        Dim pdf = Path.GetTempFileName()
        ' the cheque goes to the printer: keep what it printed and cancel the print dialog
        MsgBoxes.OnDialog = Sub(d As Form)
                                CType(Application.OpenForms.OfType(Of PreviewNew).First().C1PInv.Document, C1PrintDocument).Export(pdf, False)
                                d.DialogResult = DialogResult.Cancel
                            End Sub
        f.btnCheque.PerformClick()
        ' Each match is one word of the PDF text with its box: group 1 is xMin, group 2 is yMin
        ' and group 3 is the word itself.
        Dim words = Text.RegularExpressions.Regex.Matches(PdfText(pdf, "-bbox"), "xMin=""([\d.]+)"" yMin=""([\d.]+)""[^>]*>([^<]*)<").Cast(Of Text.RegularExpressions.Match).ToList()
        ' The six words starting at "three" are the amount in words as Write_Num gives it for 350.
        Assert.Equal("three hundred fifty dollars and 00/100", String.Join(" ", words.SkipWhile(Function(w) w.Groups(3).Value <> "three").Take(6).Select(Function(w) w.Groups(3).Value)))
        ' positions in the layout are twips, 575 added, printed inside .3in margins (points here)
        Dim layout = XDocument.Load(Path.Combine(SysVar.iDataFilePath.TrimEnd("\"c), "CHEQ_JALDANIX.XML"))
        For Each fw In {("WRITE_DOLL", "three"), ("PAYEE", "Acme")}
            Dim fld = layout.Descendants("Field").First(Function(x) x.@Name = fw.Item1)
            Dim w = words.First(Function(x) x.Groups(3).Value = fw.Item2)
            ' A layout position in twips becomes points by dividing by 20, after adding 575. The
            ' 0.3 in margin adds 0.3 × 72 = 21.6 points. The word's left edge must fall within a
            ' point of that.
            Assert.InRange(CDbl(w.Groups(1).Value) - ((CDbl(fld.@Left) + 575) / 20 + 21.6), -1.0, 1.0)
            ' Vertically the word may sit up to 6 points lower than the field's top, but no more
            ' than 1 point higher.
            Assert.InRange(CDbl(w.Groups(2).Value) - ((CDbl(fld.@Top) + 575) / 20 + 21.6), -1.0, 6.0)
        Next
        ' printing the cheque also posts the payment
        Assert.Equal(("PAID", 250.0, 0.0), Payable(p.b))
        f.Close()
    End Sub

    ''' <summary>The lines of a report text with the spaces between columns made single.</summary>
    Private Shared Function Lines(s As String) As String()
        ' Splits on line feeds only. Any carriage return is removed along with the other
        ' whitespace when runs are collapsed to single spaces and trimmed.
        Return s.Split(CChar(vbLf)).Select(Function(l) Text.RegularExpressions.Regex.Replace(l, "\s+", " ").Trim).ToArray()
    End Function

    <Fact>
    Public Sub AgingListPutsEachOutstandingBalanceInTheColumnOfItsAge()
        TestData.NewDataFile()
        AddVendor("ACME", "Acme Supply")
        AddVendor("BETA", "Beta Paper")
        AddPayable("ACME", "A1", Today.AddDays(-10), 100)
        AddPayable("ACME", "A2", Today.AddDays(-40), 200)
        AddPayable("ACME", "A3", Today.AddDays(-50), 300)
        ' The table is still on A3, the row just added, so A3 is left with 250 outstanding and 50
        ' paid.
        TPayableTable.PutDouble("OutStand", 250)
        TPayableTable.PutDouble("Amt_Paid", 50)
        TPayableTable.Post()
        ' Of BETA's bills, B2 is not yet due and B3 is set to PAID below, so only B1 (400, 90 days
        ' old) is aged.
        AddPayable("BETA", "B1", Today.AddDays(-90), 400)
        AddPayable("BETA", "B2", Today.AddDays(5), 80)
        AddPayable("BETA", "B3", Today.AddDays(-20), 70)
        ' The current row is B3, the last one added, so B3 is the bill marked PAID.
        TPayableTable.PutString("Status", "PAID")
        TPayableTable.Post()
        Dim f = Shown(New PrPayAge)
        Dim r = Lines(Preview(AddressOf f.btnPreview.PerformClick).Text)
        ' For ACME the figures are the total of 600, then ages 10, 40 and 50 days in three
        ' successive columns (100, 200, 250), an empty fourth column, and 550 outstanding (100 +
        ' 200 + 250).
        Assert.Contains("VENDOR TOTALS: $600.00 $100.00 $200.00 $250.00 $0.00 $550.00", r)
        Assert.Contains("VENDOR TOTALS: $400.00 $0.00 $0.00 $0.00 $400.00 $400.00", r)
        ' 600 + 400 = 1000 in total, and 550 + 400 = 950 outstanding.
        Assert.Contains("GRAND TOTALS: $1,000.00 $100.00 $200.00 $250.00 $400.00 $950.00", r)

        f.txtVendor.Text = "BETA"
        f.ValidateChildren()
        r = Lines(Preview(AddressOf f.btnPreview.PerformClick).Text)
        Assert.Contains("GRAND TOTALS: $400.00 $0.00 $0.00 $0.00 $400.00 $400.00", r)
        f.Close()
    End Sub

    <Fact>
    Public Sub PaidListShowsEachPaymentInTheRangeWithTheInvoicesItPaid()
        Dim p = PayScreen()
        p.f.C1NAmount.Text = "300"
        p.f.txtCheqNo.Text = "1017"
        p.f.btnDistribute.PerformClick()
        p.f.btnPayAll.PerformClick()
        p.f.btnPost.PerformClick()
        p.f.Close()
        ' A payment dated 45 days back with an unmistakable 999. It must fall outside the report's
        ' default range and stay off the list.
        AddRow(TPayCashTable, "Vendor", "ACME", "PayDate", Today.AddDays(-45), "Amount", 999.0, "PayTrans", 9L)

        Dim f = Shown(New PrPayDet)
        Dim r = Lines(Preview(AddressOf f.btnPreview.PerformClick).Text)
        ' The cheque number typed on the payment screen appears on the payment's line, with the
        ' 300 posted today.
        Assert.Contains(Format(Today, "MMM dd, yyyy") & " CHEQUE 1017 $300.00", r)
        Assert.Contains("A1 " & Format(Today.AddDays(-20), "MMM dd, yyyy") & " $100.00", r)
        Assert.Contains("A2 " & Format(Today.AddDays(-10), "MMM dd, yyyy") & " $200.00", r)
        Assert.Contains("GRAND TOTALS: $300.00 $300.00", r)
        Assert.DoesNotContain(r, Function(l) l.Contains("$999.00"))
        f.Close()
    End Sub

    <Fact>
    Public Sub FaxCoverSheetCarriesTheCompanyTheFaxDetailsAndTheMessage()
        TestData.NewDataFile()
        TSysValueTable.First()
        ' The row SetCols writes to is the first SYSVALUE row, selected just above.
        SetCols(TSysValueTable, {"Company", "Maple Leaf Supply"})
        Dim f = Shown(New PrFaxCover)
        f.txtTo.Text = "Jane Roe"
        f.txtFax.Text = "416 555 0123"
        f.txtRe.Text = "Your quote"
        f.RLetter.Text = "Please call me back."
        Dim r = Lines(Preview(AddressOf f.TBPreview.PerformClick).Text)
        Assert.Contains("Maple Leaf Supply", r)
        Assert.Contains("FAX", r)
        Assert.Contains("To: Jane Roe Attn:", r)
        Assert.Contains("Fax #: 416 555 0123 Phone #:", r)
        ' The sender name and today's date are filled in without being typed on the form.
        Assert.Contains("From: System Administrator Date: " & Format(Today, "MMM dd, yyyy"), r)
        Assert.Contains("Pages: 1 Re: Your quote", r)
        Assert.Contains("Please call me back.", r)

        ' e-mailed as a PDF in the user data folder, handed to the e-mail screen
        Dim pdf = ReturnUserDataPath() & "FAXCOVER.PDF"
        File.Delete(pdf)
        Dim mailed = ""
        ' Records the type of the form opened by the e-mail button and closes it without sending.
        MsgBoxes.OnDialog = Sub(d As Form)
                                mailed = d.GetType.Name
                                d.DialogResult = DialogResult.No
                            End Sub
        f.TBEMail.PerformClick()
        Assert.Equal("EMail", mailed)
        Assert.Contains("Jane Roe", PdfText(pdf))
        f.Close()
    End Sub
End Class
