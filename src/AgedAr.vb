' Builds an accounts-receivable aging report into the print document Pdoc and sends it to a
' preview, a print path or a PDF e-mail. Each button handler clears Pdoc, picks one of three
' builders from the two check boxes (a per-customer summary, a full per-invoice list with four age
' columns, or a list of only the oldest invoices) and then generates or exports the result. The
' builders all walk the shared SysVar customer and invoice tables, changing their active index,
' scope or filter, and reset the scope or filter at the end. An optional customer code, checked in
' its Validating handler, narrows every report to that one customer.
Imports C1.C1Report
Imports C1.Win.C1Input
Imports System.ComponentModel
Imports C1.C1Preview
Imports C1.Win.C1Report

Public Class AgedAr
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Chooses the start-up behaviour. False, the value left by the parameterless constructor,
    ''' makes Load build the summary, show it and close the form at once. True keeps the form open
    ''' for the user. FormClosing sets it back to False.
    ''' </summary>
    Private lToPrint As Boolean

    ''' <summary>
    ''' Designer constructor; InitializeComponent must run before any control or Pdoc is touched.
    ''' Used on its own it leaves lToPrint False, so the form runs in its automatic summary mode.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Chains to the designer constructor first so the controls exist, then stores the mode flag
    ''' that AgedAr_Load reads.
    ''' </summary>
    Friend Sub New(ByVal lP As Boolean)
        Me.New()

        'Add any initialization after the InitializeComponent() call
        lToPrint = lP

    End Sub


#End Region

    ''' <summary>
    ''' Opens the customer lookup dialog seeded with the text already typed and copies the chosen
    ''' code back into txtCust_Code on OK. The new text is then checked by txtCust_Code_Validating
    ''' when focus leaves the box.
    ''' </summary>
    Private Sub LookCustomer()

        ' SysVar.iStrData is the shared slot the chosen code is read back from after OK, so it is
        ' reset first; otherwise a value left by an earlier lookup could be copied into the box.
        SysVar.iStrData = " "

        Dim Look As LookCust
        Look = New LookCust(txtCust_Code.Text.ToString(), "CUSTID")
        If Look.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            txtCust_Code.Text = SysVar.iStrData.ToString()
        End If

        ' Disposed explicitly because a form shown with ShowDialog is not disposed when it closes.
        Look.Dispose()

    End Sub

    ''' <summary>
    ''' Releases Pdoc when the form closes. Nothing may touch Pdoc after this, since the field is
    ''' left as Nothing.
    ''' </summary>
    Private Sub AgedAr_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        lToPrint = False

        Pdoc.Dispose()

        Pdoc = Nothing
        System.GC.Collect()

    End Sub

    ''' <summary>
    ''' Turns Enter into Tab so data entry moves to the next control; e.Handled stops the Enter key
    ''' from being processed any further.
    ''' </summary>
    Private Sub AgedAr_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If

    End Sub

    ''' <summary>
    ''' Sets tool tips and defaults the aging date to today. In the automatic mode (lToPrint False)
    ''' it then builds the summary report, shows it modally and closes the form through
    ''' btnExit_Click, so the input controls are never used in that mode.
    ''' </summary>
    Private Sub AgedAr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(btnExit, "Close and Exit Aged A/R List")
        ToolTip.SetToolTip(btnPrint, "Print Aged A/R List directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Aged A/R List")
        ToolTip.SetToolTip(ChkOver45, "Check - to print Aging list > 60 days")
        ToolTip.SetToolTip(C1DToDate, "Enter Aging To Invoice Date")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")

        ' Defaults the aging cut-off to today; every builder reads this value as CurrDate, and the
        ' page header prints it.
        C1DToDate.Value = Now.Date

        Cursor.Current = Cursors.Default

        If lToPrint = False Then

            Dim MyForm As frmStatus
            MyForm = New frmStatus
            MyForm.Show("Processing Aged Summary List.... Please wait.....")

            ' Clears ChkOver45, but the report built next is always the summary, since
            ' PrintSubTotals is called directly here rather than through the check-box choice.
            ChkOver45.Checked = False

            ' PrintSubTotals only adds the header and body table to Pdoc; Generate must follow
            ' before the preview can lay out pages.
            PrintSubTotals()
            Pdoc.Generate()

            MyForm.Dispose()

            ' False as the last argument matches btnPreview_Click; btnPrint_Click passes True.
            Dim Preview As PreviewNew = New PreviewNew(Pdoc, "A/R Aging List", False)
            Preview.ShowDialog(Me)

            Preview.Dispose()

            ' Reuses the exit handler, which sets DialogResult to OK and so closes a form opened
            ' with ShowDialog; the form closes as soon as the preview is dismissed.
            btnExit_Click(sender, e)

        End If

    End Sub

    ''' <summary>
    ''' Setting DialogResult closes the form when it was opened modally and reports OK to the
    ''' caller; FormClosing then disposes Pdoc.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        DialogResult = DialogResult.OK


    End Sub

    ''' <summary>
    ''' Double-clicking the code box is one of the two ways to open the customer lookup; F5 is the
    ''' other.
    ''' </summary>
    Private Sub txtCust_Code_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick

        LookCustomer()


    End Sub

    ''' <summary>
    ''' F5 opens the same lookup as a double-click; e.Handled keeps the key from reaching the text
    ''' box.
    ''' </summary>
    Private Sub txtCust_Code_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown

        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If


    End Sub

    ''' <summary>
    ''' Checks the typed code against the customer table when the box loses focus. An empty box is
    ''' accepted and means all customers; a known code shows the company name and enables e-mail; an
    ''' unknown code is cleared and focus is kept by cancelling.
    ''' </summary>
    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating

        Dim FCust As String

        FCust = txtCust_Code.Text.ToString().ToUpper().Trim()

        ' The name label and e-mail button are reset first so they only reflect a code that has
        ' just been found; e-mail stays disabled for the all-customers case.
        lblCustName.ResetText()
        btnEMail.Enabled = False

        If FCust.ToString().Length > 0 Then

            ' Codes shorter than 20 characters go through FillInSpace with 20 before the lookup,
            ' the same width treatment the report builders apply, so the Find key is formed the
            ' same way in both places.
            If FCust.ToString().Length < 20 Then
                FCust = FillInSpace(FCust.ToString(), 20)
            End If

            If SysVar.TCustomerTable.Find("CUST_ID:" & PrepareStr(FCust.ToString()), "CUSTOMER_CUSTID", False, False) Then
                lblCustName.Text = GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
                btnEMail.Enabled = True
            Else
                ' Clearing the box before cancelling means the next attempt to leave takes the
                ' empty-code branch, which leaves the report in all-customers mode.
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Clear()
                e.Cancel = True
            End If

        End If

        FCust = Nothing

    End Sub

    ''' <summary>
    ''' Builds the full aging list. For each customer with invoices it writes a name row and a
    ''' contact row, one row per qualifying invoice with its balance placed in one of four age
    ''' columns, and a customer totals block, then a grand totals row at the end. The balance is not
    ''' read from the invoice; it is summed from the transaction table rows for that invoice, within
    ''' the filter set below.
    ''' </summary>
    Private Sub PrAgedList()

        Dim i As Integer = 0
        Dim FCust, FName, FCustF As String
        ' Index 0 is not used. Indices 1 to 6 hold invoice amount, current, 30 - 45, 45 - 60, over
        ' 60 and outstanding, in the same order as body columns 2 to 7. Total is per customer and
        ' GrandTotal is across customers.
        Dim Total(6) As Double
        Dim GrandTotal(6) As Double
        Dim InvTot, OutTot As Double
        FCust = ""
        FName = ""
        FCustF = ""

        ' FCust is the optional single-customer key. When it is not empty it filters the
        ' transactions and also makes the customer walk stop after that customer.
        FCust = txtCust_Code.Text.ToString().Trim()
        If FCust.ToString().Length > 0 Then
            If FCust.ToString().Length < 20 Then
                FCust = FillInSpace(FCust.ToString(), 20)
            End If
        End If

        Dim InvDate As Date
        Dim CurrDate As Date
        Dim CurrInv As Int64
        Dim AgeInv As Int64
        Dim EarlyInv As Boolean
        Dim ValidInv As Boolean

        ' RCustomer1 becomes the repeated page header and RTable1 the body table. Both are tied to
        ' Pdoc, which the caller must have cleared beforehand.
        Dim RCustomer1 As RenderTable = New RenderTable(Pdoc)
        Dim RTable1 As RenderTable = New RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        ' Positions the system-values table on its first row, which is where the header's company
        ' name is read from.
        SysVar.TSysValueTable.First()

        Pdoc.PageLayout.PageHeader = RCustomer1

        RCustomer1.Cols(0).SizingMode = TableSizingModeEnum.Star
        RCustomer1.Cols(1).SizingMode = TableSizingModeEnum.Star
        RCustomer1.Cols(2).SizingMode = TableSizingModeEnum.Star

        RCustomer1.Style.Spacing.Bottom = "2mm"

        RCustomer1.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Near
        RCustomer1.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        RCustomer1.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Far

        ' Row 0 spans all three star-sized columns to centre the company name; row 1 uses the
        ' three columns separately for date, title and page number.
        RCustomer1.Cells(0, 0).SpanCols = 3
        RCustomer1.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center

        RCustomer1.Cells(0, 0).Text = GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        RCustomer1.Cells(0, 0).Style.FontSize = 12
        RCustomer1.Cells(0, 0).Style.FontBold = True
        RCustomer1.Cells(0, 0).Style.FontUnderline = True

        RCustomer1.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        RCustomer1.Cells(1, 0).Style.FontBold = True
        RCustomer1.Cells(1, 1).Text = "A/R AGING LIST"
        RCustomer1.Cells(1, 1).Style.FontBold = True
        ' [PageNo] and [PageCount] are tags that the C1 print document replaces on each rendered
        ' page.
        RCustomer1.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        RCustomer1.Cells(1, 2).Style.FontBold = True

        RCustomer1.Rows(1).Style.FontSize = 10

        RCustomer1.Cells(2, 0).SpanCols = 3
        RCustomer1.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        ' The header shows the aging cut-off from C1DToDate, which may differ from the print date
        ' shown in row 1.
        RCustomer1.Cells(2, 0).Text = "Aging To Invoice Date: " & Format(C1DToDate.Value, "MMMM dd, yyyy")
        RCustomer1.Cells(2, 0).Style.FontBold = True

        RCustomer1.Rows(2).Style.FontSize = 10

        i = 0

        ' Marks row 0 as a page-header row group so the column titles repeat at the top of every
        ' page of the body table.
        RTable1.RowGroups(0, 1).PageHeader = True

        RTable1.Cells(0, 0).Text = "INV. DATE"
        RTable1.Cells(0, 1).Text = "INVOICE #"
        RTable1.Cells(0, 2).Text = "INVOICE AMT."
        RTable1.Cells(0, 3).Text = "CURRENT"
        RTable1.Cells(0, 4).Text = "30 - 45 DAYS"
        RTable1.Cells(0, 5).Text = "45 - 60 DAYS"
        RTable1.Cells(0, 6).Text = "> 60 DAYS"
        RTable1.Cells(0, 7).Text = "OUTSTANDING"

        ' The eight widths add up to 7.9; header and data rows share these columns, so widening
        ' one means narrowing another to keep that total.
        RTable1.Cols(0).Width = 0.9
        RTable1.Cols(1).Width = 0.85
        RTable1.Cols(2).Width = 1.0
        RTable1.Cols(3).Width = 1.0
        RTable1.Cols(4).Width = 1.0
        RTable1.Cols(5).Width = 1.0
        RTable1.Cols(6).Width = 1.0
        RTable1.Cols(7).Width = 1.15

        RTable1.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Far
        RTable1.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Far
        RTable1.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Far
        RTable1.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Far
        RTable1.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Far
        RTable1.Cols(7).Style.TextAlignHorz = AlignHorzEnum.Far

        RTable1.Rows(0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 10, System.Drawing.FontStyle.Bold)
        RTable1.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        RTable1.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        RTable1.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        ' i is the next free body row. Row 0 holds the column titles, so data starts at 1 and
        ' every row written below increments it.
        i = 1

        CurrInv = 0
        AgeInv = 0
        ' EarlyInv tracks, per customer, whether the name rows have been written. It is set to
        ' False when a customer's invoices are found and to True at that customer's first printed
        ' invoice.
        EarlyInv = True
        ValidInv = True

        ' * First Loop thru Database
        For Index As Integer = 1 To 6 Step 1
            GrandTotal(Index) = 0.0
        Next Index

        ' The loop below runs on the UI thread, so Refresh forces the progress label to repaint
        ' before and during the work.
        lblMsg.Visible = True
        lblMsg.Text = "Processing Aging List..."
        lblMsg.Refresh()

        CurrDate = C1DToDate.Value


        OutTot = 0.0
        CheckCents(Str(OutTot).ToString())

        ' TRANS_CUSTID is active while the filter is applied; inside the invoice loop the index is
        ' switched to TRANS_INVOICE for each lookup.
        SysVar.TTransTable.ActiveIndex = "TRANS_CUSTID"

        ' The filter keeps only transactions dated on or before the aging date, and with a
        ' customer code only that customer's, so the balances summed later ignore anything posted
        ' after the cut-off. ResetFilter at the end of the method removes it again.
        If FCust.ToString().Trim().Length > 0 Then
            SysVar.TTransTable.SetFilter("TRANSDATE <= '" & RetDBDateFormatTime(CurrDate.Date) & "' AND CUST_ID = " & PrepareStr(FCust.ToString()), True)
        Else
            SysVar.TTransTable.SetFilter("TRANSDATE <= '" & RetDBDateFormatTime(CurrDate.Date) & "'", True)
        End If

        SysVar.TTransTable.First()

        ' Customers are walked in CUSTOMER_COMPANY order, which is the order their blocks appear
        ' in the report.
        SysVar.TCustomerTable.ActiveIndex = "CUSTOMER_COMPANY"
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_STATUS"

        ' With a customer code the cursor is placed on that customer; otherwise the walk starts at
        ' the first customer.
        If FCust.ToString().Trim().Length > 0 Then
            SysVar.TCustomerTable.Find("CUST_ID:" & PrepareStr(FCust.ToString()), "CUSTOMER_CUSTID", False, False)
        Else
            SysVar.TCustomerTable.First()
        End If

        While SysVar.TCustomerTable.EndOfTable = False
            ' The id is trimmed and then widened with FillInSpace to 20, and this widened form is
            ' used both as the Find key and in the loop comparison below.
            FCustF = GetStrData(SysVar.TCustomerTable, "Cust_Id").ToString.Trim()
            FCustF = FillInSpace(FCustF.ToString(), 20)

            SysVar.TInvoiceTable.ActiveIndex = "INVOICE_CUSTINV"
            ' Positions the invoice table on this customer's first invoice in INVOICE_CUSTINV
            ' order; a customer with no invoices is skipped and gets no rows at all.
            If SysVar.TInvoiceTable.Find("CUST_ID:" & PrepareStr(FCustF.ToString()), "INVOICE_CUSTINV", True, False) Then

                For Index As Integer = 1 To 6 Step 1
                    Total(Index) = 0.0
                Next Index

                ' False means nothing has been written for this customer yet; the first invoice
                ' with a balance writes the name and contact rows and sets it to True.
                EarlyInv = False

                ' Walks this customer's invoices while the current row still belongs to FCustF and
                ' the table has rows left.
                While GetStrData(SysVar.TInvoiceTable, "Cust_Id") = FCustF.ToString() And SysVar.TInvoiceTable.EndOfTable = False

                    ' The date test comes first because it is the only step that can set ValidInv
                    ' to True; each later check can only clear it, so their order among themselves
                    ' does not matter.
                    ValidInv = True

                    ' An invoice without a date is treated as dated today and passes the date
                    ' test; with today as the aging date it then falls in the CURRENT column.
                    If SysVar.TInvoiceTable.Get("InvDate").IsNull = True Then
                        ValidInv = True
                        InvDate = Now.Date
                    Else
                        InvDate = SysVar.TInvoiceTable.Get("InvDate").Value

                        ' Invoices dated after the aging cut-off are left out of the list.
                        If InvDate.Date <= CurrDate.Date Then
                            ValidInv = True
                        Else
                            ValidInv = False
                        End If
                    End If

                    ' Bad-debt invoices are included only when ChkBadDebt is ticked.
                    If ChkBadDebt.Checked = False Then
                        If GetBooleanData(SysVar.TInvoiceTable, "BadDebt") = True Then
                            ValidInv = False
                        End If

                    End If

                    ' Invoices whose InvStat reads OPEN after trimming and upper-casing are
                    ' excluded, as are rows with a blank Cust_Id and voided invoices.
                    If GetStrData(SysVar.TInvoiceTable, "InvStat").ToString.Trim.ToUpper = "OPEN" Then
                        ValidInv = False
                    End If

                    If GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString.Trim.Length = 0 Then
                        ValidInv = False
                    End If

                    If GetBooleanData(SysVar.TInvoiceTable, "Void") = True Then
                        ValidInv = False
                    End If

                    If ValidInv = True Then

                        ' Both running values are reset for each invoice; OutTot becomes the sum
                        ' of the Total column over the transaction rows found for this invoice.
                        OutTot = 0.0
                        InvTot = 0.0

                        InvTot = GetDoubleData(SysVar.TInvoiceTable, "Total")
                        ' The invoice number read here is the key for the transaction lookup and
                        ' is printed in column 1.
                        CurrInv = GetInt64Data(SysVar.TInvoiceTable, "Invoice")

                        ' Switching the active index to TRANS_INVOICE lets Find land on the first
                        ' transaction of the invoice, and the loop then reads consecutive rows
                        ' until the invoice number changes.
                        SysVar.TTransTable.ActiveIndex = "TRANS_INVOICE"
                        If SysVar.TTransTable.Find("INVOICE:" & CurrInv, "TRANS_INVOICE", False, False) Then

                            ' Adds up the Total of consecutive transaction rows for this invoice;
                            ' for example rows of 500 and -200 leave OutTot at 300.
                            While CurrInv = GetInt64Data(SysVar.TTransTable, "Invoice") And SysVar.TTransTable.EndOfTable = False

                                OutTot = OutTot + GetDoubleData(SysVar.TTransTable, "Total")

                                SysVar.TTransTable.Next()
                            End While

                        End If

                        ' Balances of 0.1 or less, negatives included, are treated as paid and the
                        ' invoice is not printed: a sum of 0.08 or of -12.00 becomes 0 and fails
                        ' the test below.
                        If OutTot <= 0.1 Then
                            OutTot = 0.0
                        End If


                        ' Only invoices with a remaining balance produce a row and count in the
                        ' totals, so Total(1), the invoice amount, only includes invoices that
                        ' still owe something.
                        If OutTot <> 0.0 Then

                            ' For the first printed invoice of this customer, two full-width grey
                            ' rows are written before the invoice row: the company name with its
                            ' code, then contact, phone, fax and e-mail.
                            If EarlyInv = False Then
                                EarlyInv = True

                                lblMsg.Text = "Processing Customer: " & FCustF.ToString.Trim()
                                lblMsg.Refresh()
                                RTable1.Cells(i, 0).SpanCols = 8
                                FName = ""

                                ' The name and contact rows are written only if the customer is
                                ' found through CUSTOMER_CUSTID; the invoice row below is written
                                ' either way.
                                If SysVar.TCustomerTable.Find("CUST_ID:" & PrepareStr(FCustF.ToString()), "CUSTOMER_CUSTID", False, False) Then

                                    FName = GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim() & "  " & FCustF.ToString.Trim

                                    RTable1.Cells(i, 0).Text = FName.ToString()

                                    RTable1.Cells(i, 0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Bold)
                                    RTable1.Rows(i).Style.BackColor = Color.FromArgb(225, 225, 225)
                                    i = i + 1

                                    RTable1.Cells(i, 0).SpanCols = 8
                                    FName = ""

                                    If GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim.Length > 0 Then
                                        FName = GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim
                                    End If

                                    ' Contact may be empty, in which case the line starts with the
                                    ' telephone label; the Trim on the next line removes the
                                    ' leading spaces that leaves.
                                    FName = FName.ToString() & "   TELEPHONE: " & ReturnPhoneFormat(GetStrData(SysVar.TCustomerTable, "Phone").ToString()) & "   FAX: " & ReturnPhoneFormat(GetStrData(SysVar.TCustomerTable, "Fax").ToString()) & "  E-Mail: " & GetStrData(SysVar.TCustomerTable, "EMail").ToString
                                    RTable1.Cells(i, 0).Text = FName.ToString().Trim()

                                    RTable1.Cells(i, 0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Bold)
                                    RTable1.Rows(i).Style.BackColor = Color.FromArgb(225, 225, 225)
                                    i = i + 1
                                End If

                            End If


                            RTable1.Cells(i, 0).Text = Format(InvDate, "MMM dd, yyyy")

                            ' Set Current Invoice Number
                            RTable1.Cells(i, 1).Text = CurrInv


                            ' The mask $###,###,##0.00 gives a dollar sign, thousands separators
                            ' and two decimals: 1234.5 prints as $1,234.50 and 0 as $0.00.
                            RTable1.Cells(i, 2).Text = Format(InvTot, "$###,###,##0.00")
                            ' The four age columns are first filled with a plain 0.00, then the
                            ' one matching bucket is overwritten with the formatted balance, so
                            ' each row shows exactly one non-zero age.
                            RTable1.Cells(i, 3).Text = "0.00"
                            RTable1.Cells(i, 4).Text = "0.00"
                            RTable1.Cells(i, 5).Text = "0.00"
                            RTable1.Cells(i, 6).Text = "0.00"

                            ' The buckets are tested from newest to oldest against the aging date
                            ' D: on or after D-30 goes to CURRENT, then D-45 to 30 - 45, then D-60
                            ' to 45 - 60, and anything older to > 60. An invoice 30 days old is
                            ' current, one 31 or 45 days old falls in 30 - 45, 46 or 60 days in 45
                            ' - 60, and 61 days in > 60.
                            Total(1) = Total(1) + InvTot

                            ' Set Total(2) = 0 Days to 30 days
                            If InvDate.Date >= DateAdd(DateInterval.Day, -30, CurrDate.Date) Then
                                RTable1.Cells(i, 3).Text = Format(OutTot, "$###,###,##0.00")
                                Total(2) = Total(2) + OutTot
                            Else
                                ' Set Total(3) = 31 to 45 Days

                                If InvDate.Date >= DateAdd(DateInterval.Day, -45, CurrDate.Date) Then
                                    RTable1.Cells(i, 4).Text = Format(OutTot, "$###,###,##0.00")
                                    Total(3) = Total(3) + OutTot
                                Else
                                    ' Set Total(4) = 46 to 60 Days

                                    If InvDate.Date >= DateAdd(DateInterval.Day, -60, CurrDate.Date) Then
                                        RTable1.Cells(i, 5).Text = Format(OutTot, "$###,###,##0.00")
                                        Total(4) = Total(4) + OutTot
                                    Else
                                        ' Set Total(5) = Over 60 Days
                                        RTable1.Cells(i, 6).Text = Format(OutTot, "$###,###,##0.00")
                                        Total(5) = Total(5) + OutTot
                                    End If

                                End If

                            End If

                            ' The outstanding column repeats the balance, so Total(6) equals the
                            ' sum of Total(2) to Total(5) apart from rounding.
                            RTable1.Cells(i, 7).Text = Format(OutTot, "$###,###,##0.00")

                            Total(6) = Total(6) + OutTot

                            RTable1.Rows(i).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Regular)
                            i = i + 1

                        End If

                        ' Rounding every total to cents after each invoice keeps floating-point
                        ' drift out of the sums; 0.1 plus 0.2 is held as 0.3 rather than
                        ' 0.30000000000000004.
                        For Index As Integer = 1 To 6 Step 1
                            Total(Index) = Math.Round(Total(Index), 2)
                        Next Index

                    End If
                    ' The invoice cursor advances for every row, valid or not, so an excluded
                    ' invoice cannot stall the loop.
                    SysVar.TInvoiceTable.Next()
                End While

                ' Only customers that printed at least one invoice get a totals block: a blank
                ' full-width row, the CUSTOMER TOTALS row, and an empty grey row as separator.
                ' Their totals are then added into GrandTotal.
                If EarlyInv = True Then

                    RTable1.Cells(i, 0).SpanCols = 8
                    i = i + 1
                    RTable1.Cells(i, 0).SpanCols = 2
                    RTable1.Cells(i, 0).Text = " CUSTOMER TOTALS:"

                    RTable1.Cells(i, 2).Text = Format(Total(1), "$###,###,##0.00")
                    RTable1.Cells(i, 3).Text = Format(Total(2), "$###,###,##0.00")
                    RTable1.Cells(i, 4).Text = Format(Total(3), "$###,###,##0.00")
                    RTable1.Cells(i, 5).Text = Format(Total(4), "$###,###,##0.00")
                    RTable1.Cells(i, 6).Text = Format(Total(5), "$###,###,##0.00")
                    RTable1.Cells(i, 7).Text = Format(Total(6), "$###,###,##0.00")

                    RTable1.Cells(i, 0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Bold)
                    i = i + 1

                    For Index As Integer = 1 To 6 Step 1
                        GrandTotal(Index) = GrandTotal(Index) + Total(Index)
                        GrandTotal(Index) = Math.Round(GrandTotal(Index), 2)
                    Next Index

                    RTable1.Rows(i).Style.BackColor = Color.FromArgb(225, 225, 225)
                    i = i + 1
                    EarlyInv = False
                End If

                ' In single-customer mode the walk stops once the chosen customer's invoices have
                ' been handled.
                If FCust.ToString.Trim.Length > 0 Then
                    Exit While
                End If
            End If

            SysVar.TCustomerTable.Next()
        End While

        ' After the customer walk, a blank full-width row and the GRAND TOTALS row close the
        ' table; with no qualifying invoices every grand total prints as $0.00.
        RTable1.Cells(i, 0).SpanCols = 8
        i = i + 1
        RTable1.Cells(i, 0).SpanCols = 2
        RTable1.Cells(i, 0).Text = " GRAND TOTALS:"

        ' Print Grand Totals

        RTable1.Cells(i, 2).Text = Format(GrandTotal(1), "$###,###,##0.00")
        RTable1.Cells(i, 3).Text = Format(GrandTotal(2), "$###,###,##0.00")
        RTable1.Cells(i, 4).Text = Format(GrandTotal(3), "$###,###,##0.00")
        RTable1.Cells(i, 5).Text = Format(GrandTotal(4), "$###,###,##0.00")
        RTable1.Cells(i, 6).Text = Format(GrandTotal(5), "$###,###,##0.00")
        RTable1.Cells(i, 7).Text = Format(GrandTotal(6), "$###,###,##0.00")

        RTable1.Cells(i, 0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Bold)
        i = i + 1

        ' Table-wide font, padding and 1pt black borders and grid lines are applied after all rows
        ' have been filled.
        RTable1.Style.Font = New System.Drawing.Font("Times New Roman", 9, System.Drawing.FontStyle.Regular)
        RTable1.CellStyle.FontSize = 9
        RTable1.CellStyle.Padding.All = "1mm"
        RTable1.Style.Borders.All = New LineDef("1pt", Color.Black)
        RTable1.Style.GridLines.All = New LineDef("1pt", Color.Black)
        RTable1.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        RTable1.Style.GridLines.Vert = New LineDef("1pt", Color.Black)

        ' Only now is the finished table added to the document body; the caller must still call
        ' Generate or Export.
        Pdoc.Body.Children.Add(RTable1)

        RTable1 = Nothing
        RCustomer1 = Nothing

        i = 0
        FName = Nothing
        FCust = Nothing
        FCustF = Nothing
        Total = Nothing
        GrandTotal = Nothing
        InvTot = 0.0
        OutTot = 0.0

        InvDate = Nothing
        CurrDate = Nothing
        CurrInv = 0
        AgeInv = 0
        EarlyInv = False
        ValidInv = False

        lblMsg.Visible = False

        ' Removes the transaction filter set above so other code sees every transaction again; the
        ' active indexes changed here are not restored.
        SysVar.TTransTable.ResetFilter()
        SysVar.TTransTable.First()

    End Sub

    ''' <summary>
    ''' Builds the list of invoices dated at least 60 days before the aging date that still carry a
    ''' balance, grouped by customer with a name row, a contact row, invoice rows, customer totals
    ''' and grand totals. Unlike PrAgedList it reads the balance from the invoice's OutStand field
    ''' and visits only invoices inside the DUE status scope.
    ''' </summary>
    Private Sub PrAged45()

        Dim i As Integer = 0
        Dim FCust, FName, FCustF As String
        ' Indices 1 to 3 hold invoice amount, over 60 and outstanding; index 0 is unused. Over 60
        ' and outstanding receive the same value on every row, since only the oldest invoices are
        ' printed.
        Dim Total(3) As Double
        Dim GrandTotal(3) As Double

        FCust = txtCust_Code.Text.ToString().Trim()
        If FCust.ToString().Length > 0 Then
            If FCust.ToString().Length < 20 Then
                FCust = FillInSpace(FCust.ToString(), 20)
            End If
        End If

        Dim InvDate As Date
        Dim CurrDate As Date

        Dim CurrInv As Int64
        Dim AgeInv As Int64
        Dim EarlyInv As Boolean
        Dim ValidInv As Boolean

        Dim InvTot, OutTot As Double

        ' Same page header layout as PrAgedList, but the title names the over 60 day list and font
        ' sizes are set per cell instead of per row.
        Dim RCustomer1 As RenderTable = New RenderTable(Pdoc)
        Dim RTable1 As RenderTable = New RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        SysVar.TSysValueTable.First()

        Pdoc.PageLayout.PageHeader = RCustomer1

        RCustomer1.Cols(0).SizingMode = TableSizingModeEnum.Star
        RCustomer1.Cols(1).SizingMode = TableSizingModeEnum.Star
        RCustomer1.Cols(2).SizingMode = TableSizingModeEnum.Star

        RCustomer1.Style.Spacing.Bottom = "2mm"

        RCustomer1.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Near
        RCustomer1.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        RCustomer1.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Far

        RCustomer1.Cells(0, 0).SpanCols = 3
        RCustomer1.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center

        RCustomer1.Cells(0, 0).Text = GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        RCustomer1.Cells(0, 0).Style.FontSize = 12
        RCustomer1.Cells(0, 0).Style.FontBold = True
        RCustomer1.Cells(0, 0).Style.FontUnderline = True

        RCustomer1.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        RCustomer1.Cells(1, 0).Style.FontSize = 10
        RCustomer1.Cells(1, 0).Style.FontBold = True

        RCustomer1.Cells(1, 1).Text = "A/R AGING LIST > 60 DAYS"
        RCustomer1.Cells(1, 1).Style.FontSize = 10
        RCustomer1.Cells(1, 1).Style.FontBold = True

        RCustomer1.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        RCustomer1.Cells(1, 2).Style.FontSize = 10
        RCustomer1.Cells(1, 2).Style.FontBold = True

        RCustomer1.Cells(2, 0).SpanCols = 3
        RCustomer1.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        RCustomer1.Cells(2, 0).Text = "Aging To Invoice Date: " & Format(C1DToDate.Value, "MMMM dd, yyyy")
        RCustomer1.Cells(2, 0).Style.FontSize = 10
        RCustomer1.Cells(2, 0).Style.FontBold = True

        i = 0

        RTable1.RowGroups(0, 1).PageHeader = True

        RTable1.Cells(0, 0).Text = "INVOICE DATE"
        RTable1.Cells(0, 1).Text = "INVOICE #"
        RTable1.Cells(0, 2).Text = "INVOICE AMOUNT"
        RTable1.Cells(0, 3).Text = "> 60 DAYS"
        RTable1.Cells(0, 4).Text = "OUTSTANDING"

        ' Five columns whose widths add up to 7.0.
        RTable1.Cols(0).Width = 1.4
        RTable1.Cols(1).Width = 1.3
        RTable1.Cols(2).Width = 1.4
        RTable1.Cols(3).Width = 1.4
        RTable1.Cols(4).Width = 1.5

        RTable1.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Far
        RTable1.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Far
        RTable1.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Far

        RTable1.Rows(0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 10, System.Drawing.FontStyle.Bold)
        RTable1.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        RTable1.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        RTable1.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        i = 1

        CurrInv = 0
        AgeInv = 0
        EarlyInv = True
        ValidInv = True

        ' * First Loop thru Database
        For Index As Integer = 1 To 3 Step 1
            GrandTotal(Index) = 0.0
        Next Index

        lblMsg.Visible = True
        lblMsg.Text = "Processing Aging List..."
        lblMsg.Refresh()

        CurrDate = C1DToDate.Value

        InvTot = 0.0
        OutTot = 0.0
        CheckCents(Str(OutTot).ToString())

        SysVar.TCustomerTable.ActiveIndex = "CUSTOMER_COMPANY"
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_STATUS"

        ' SetScope limits the invoice table to status DUE (the key text is kept exactly as
        ' written, space included) and, with a customer code, to that customer. It must be set
        ' before First and is undone by ResetScope at the end.
        If FCust.ToString().Trim().Length > 0 Then
            SysVar.TCustomerTable.Find("CUST_ID:" & PrepareStr(FCust.ToString()), "CUSTOMER_CUSTID", False, False)
            SysVar.TInvoiceTable.SetScope("STATUS:'DUE ';CUST_ID:" & PrepareStr(FCust.ToString()), "STATUS:'DUE ';CUST_ID:" & PrepareStr(FCust.ToString()))
        Else
            SysVar.TInvoiceTable.SetScope("STATUS:'DUE '", "STATUS:'DUE '")
            SysVar.TCustomerTable.First()
        End If

        SysVar.TInvoiceTable.First()

        ' Loop thru Customer Table
        While SysVar.TCustomerTable.EndOfTable = False

            ' Unlike PrAgedList, the customer id is used as stored, without trimming or widening,
            ' both in the Find key and in the loop comparison.
            FCustF = GetStrData(SysVar.TCustomerTable, "Cust_Id").ToString()

            ' Finds the first DUE invoice of this customer through INVOICE_STATUS; a customer with
            ' none is skipped.
            If SysVar.TInvoiceTable.Find("STATUS:'DUE ';CUST_ID:" & PrepareStr(FCustF.ToString()), "INVOICE_STATUS", True, False) = True Then

                For Index As Integer = 1 To 3 Step 1
                    Total(Index) = 0.0
                Next Index

                EarlyInv = False

                While GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString() = FCustF.ToString() And SysVar.TInvoiceTable.EndOfTable = False

                    ' Same validity rules as PrAgedList: the date test first, then bad debt, OPEN
                    ' status and void. There is no blank Cust_Id check here.
                    ValidInv = True

                    If SysVar.TInvoiceTable.Get("InvDate").IsNull = True Then
                        ValidInv = True
                        InvDate = Now.Date
                    Else
                        InvDate = SysVar.TInvoiceTable.Get("InvDate").Value

                        If InvDate.Date <= CurrDate.Date Then
                            ValidInv = True
                        Else
                            ValidInv = False
                        End If
                    End If

                    If ChkBadDebt.Checked = False Then
                        If GetBooleanData(SysVar.TInvoiceTable, "BadDebt") = True Then
                            ValidInv = False
                        End If
                    End If

                    If GetStrData(SysVar.TInvoiceTable, "InvStat").ToString.Trim.ToUpper = "OPEN" Then
                        ValidInv = False
                    End If

                    If GetBooleanData(SysVar.TInvoiceTable, "Void") = True Then
                        ValidInv = False
                    End If

                    If ValidInv = True Then

                        CurrInv = GetInt64Data(SysVar.TInvoiceTable, "Invoice")
                        OutTot = 0.0
                        InvTot = 0.0

                        ' The balance comes straight from the OutStand column; any non-zero value,
                        ' including a negative one, passes the test below.
                        OutTot = GetDoubleData(SysVar.TInvoiceTable, "OutStand")
                        InvTot = GetDoubleData(SysVar.TInvoiceTable, "Total")

                        If OutTot <> 0.0 Then

                            ' Only invoices dated on or before D-60 are printed: with aging date
                            ' D, an invoice exactly 60 days old is included and one 59 days old is
                            ' not.
                            If InvDate.Date <= DateAdd(DateInterval.Day, -60, CurrDate.Date) Then

                                ' The first qualifying invoice of this customer writes the name
                                ' row and the contact row (without e-mail), each spanning all five
                                ' columns.
                                If EarlyInv = False Then
                                    EarlyInv = True

                                    lblMsg.Text = "Processing Customer: " & FCustF.ToString.Trim()
                                    lblMsg.Refresh()

                                    RTable1.Cells(i, 0).SpanCols = 5
                                    ' The company name is read from the customer row the walk is
                                    ' currently on; no separate lookup is made here.
                                    FName = GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim() & "   " & FCustF.ToString.Trim
                                    RTable1.Cells(i, 0).Text = FName.ToString()

                                    RTable1.Cells(i, 0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Bold)
                                    RTable1.Rows(i).Style.BackColor = Color.FromArgb(225, 225, 225)
                                    i = i + 1

                                    FName = ""
                                    RTable1.Cells(i, 0).SpanCols = 5

                                    If GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim.Length > 0 Then
                                        FName = GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim
                                    End If

                                    FName = FName.ToString() & "   TELEPHONE: " & ReturnPhoneFormat(GetStrData(SysVar.TCustomerTable, "Phone").ToString()) & "   FAX: " & ReturnPhoneFormat(GetStrData(SysVar.TCustomerTable, "Fax").ToString())
                                    RTable1.Cells(i, 0).Text = FName.ToString().Trim()

                                    RTable1.Cells(i, 0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Bold)
                                    RTable1.Rows(i).Style.BackColor = Color.FromArgb(225, 225, 225)
                                    i = i + 1

                                End If

                                RTable1.Cells(i, 0).Text = Format(InvDate, "MMM dd, yyyy")

                                RTable1.Cells(i, 1).Text = CurrInv


                                RTable1.Cells(i, 2).Text = Format(InvTot, "$###,###,##0.00")
                                ' Invoice amount, over 60 and outstanding are summed; columns 3
                                ' and 4 show the same balance.
                                Total(1) = Total(1) + InvTot

                                RTable1.Cells(i, 3).Text = Format(OutTot, "$###,###,##0.00")
                                Total(2) = Total(2) + OutTot

                                RTable1.Cells(i, 4).Text = Format(OutTot, "$###,###,##0.00")
                                Total(3) = Total(3) + OutTot

                                RTable1.Rows(i).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Regular)
                                i = i + 1

                                For Index As Integer = 1 To 3 Step 1
                                    Total(Index) = Math.Round(Total(Index), 2)
                                Next Index

                            End If
                        End If

                    End If
                    ' Advances for every invoice, printed or not.
                    SysVar.TInvoiceTable.Next()
                End While

                ' Totals block for a customer with at least one printed invoice, laid out as in
                ' PrAgedList: blank row, CUSTOMER TOTALS row, grey separator row.
                If EarlyInv = True Then

                    RTable1.Cells(i, 0).SpanCols = 5
                    i = i + 1
                    RTable1.Cells(i, 0).SpanCols = 2
                    RTable1.Cells(i, 0).Text = " CUSTOMER TOTALS:"
                    RTable1.Cells(i, 2).Text = Format(Total(1), "$###,###,##0.00")
                    RTable1.Cells(i, 3).Text = Format(Total(2), "$###,###,##0.00")
                    RTable1.Cells(i, 4).Text = Format(Total(3), "$###,###,##0.00")

                    RTable1.Cells(i, 0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Bold)
                    i = i + 1

                    For Index As Integer = 1 To 3 Step 1
                        GrandTotal(Index) = GrandTotal(Index) + Total(Index)
                        GrandTotal(Index) = Math.Round(GrandTotal(Index), 2)
                    Next Index

                    RTable1.Rows(i).Style.BackColor = Color.FromArgb(225, 225, 225)
                    i = i + 1
                    EarlyInv = False
                End If

                ' Single-customer mode stops after that customer.
                If FCust.ToString.Trim.Length > 0 Then
                    Exit While
                End If
            End If

            SysVar.TCustomerTable.Next()
        End While

        ' Grand totals row; all three columns print $0.00 when no invoice qualified.
        RTable1.Cells(i, 0).SpanCols = 5
        i = i + 1
        RTable1.Cells(i, 0).SpanCols = 2
        RTable1.Cells(i, 0).Text = " GRAND TOTALS:"

        ' Print Grand Totals
        RTable1.Cells(i, 2).Text = Format(GrandTotal(1), "$###,###,##0.00")
        RTable1.Cells(i, 3).Text = Format(GrandTotal(2), "$###,###,##0.00")
        RTable1.Cells(i, 4).Text = Format(GrandTotal(3), "$###,###,##0.00")
        i = i + 1


        RTable1.CellStyle.FontSize = 9
        RTable1.CellStyle.Padding.All = "1mm"
        RTable1.Style.Borders.All = New LineDef("1pt", Color.Black)
        RTable1.Style.GridLines.All = New LineDef("1pt", Color.Black)
        RTable1.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        RTable1.Style.GridLines.Vert = New LineDef("1pt", Color.Black)

        Pdoc.Body.Children.Add(RTable1)

        RTable1 = Nothing
        RCustomer1 = Nothing

        i = 0
        FName = Nothing
        FCust = Nothing
        FCustF = Nothing
        Total = Nothing
        GrandTotal = Nothing
        InvTot = 0.0
        OutTot = 0.0

        InvDate = Nothing
        CurrDate = Nothing
        CurrInv = 0
        AgeInv = 0
        EarlyInv = False
        ValidInv = False

        ' Clears the DUE scope so the invoice table is unrestricted again for other code.
        SysVar.TInvoiceTable.ResetScope()

        lblMsg.Visible = False

    End Sub

    ''' <summary>
    ''' Builds the chosen report and shows it in a modal preview. The buttons are disabled while the
    ''' report is built on the shared Pdoc and are re-enabled afterwards.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        ' Every builder reads C1DToDate.Value as the cut-off, so an empty date is rejected before
        ' anything is built.
        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in Aging TO Invoice Date!", MsgBoxStyle.OkOnly, "Aging TO Invoice Date Validation")
            Return
        End If


        Cursor.Current = Cursors.WaitCursor

        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        btnEMail.Enabled = False

        ' Each builder adds its table to Pdoc.Body, so the document is cleared first; otherwise a
        ' second preview would also contain the previous report.
        Pdoc.Clear()

        ' The summary takes priority if both boxes were ticked, although the CheckedChanged
        ' handlers keep at most one ticked; with neither ticked, the full list is built.
        If ChkSummary.Checked = True Then
            PrintSubTotals()
        Else
            If ChkOver45.Checked = True Then
                PrAged45()
            Else
                PrAgedList()
            End If
        End If

        Pdoc.Generate()

        Dim Preview As PreviewNew = New PreviewNew(Pdoc, "A/R Aging List", False)
        Preview.ShowDialog(Me)

        Preview.Dispose()

        ' Pdoc is cleared again after the preview closes so the report's content is not kept
        ' between runs.
        Pdoc.Clear()
        System.GC.Collect()

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        ' E-mail is re-enabled only when a customer code is present, in line with the Validating
        ' handler, which enables it only for a known customer.
        If txtCust_Code.Text.ToString().Trim().Length > 0 Then
            btnEMail.Enabled = True
        End If

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Same build sequence as btnPreview_Click, except that PreviewNew is created with True as its
    ''' last argument and opened with Show instead of ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in Aging TO Invoice Date!", MsgBoxStyle.OkOnly, "Aging TO Invoice Date Validation")
            Return
        End If

        Cursor.Current = Cursors.WaitCursor

        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        btnEMail.Enabled = False

        Cursor.Current = Cursors.WaitCursor
        Pdoc.Clear()

        If ChkSummary.Checked = True Then
            PrintSubTotals()
        Else
            If ChkOver45.Checked = True Then
                PrAged45()
            Else
                PrAgedList()
            End If
        End If

        Pdoc.Generate()

        Dim Preview As PreviewNew
        Preview = New PreviewNew(Pdoc, "A/R Aging List", True)
        Preview.Show(Me)

        Preview.Dispose()

        Pdoc.Clear()
        System.GC.Collect()
        Me.Focus()

        Cursor.Current = Cursors.Default
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True

        If txtCust_Code.Text.ToString().Trim().Length > 0 Then
            btnEMail.Enabled = True
        End If


    End Sub

    ''' <summary>
    ''' Builds the one-line-per-customer summary. For each customer with DUE invoices it sums the
    ''' balances into the four age buckets and a balance, writes a single row, and ends with a grand
    ''' totals row. It disables the buttons itself; the button handlers re-enable them afterwards.
    ''' </summary>
    Private Sub PrintSubTotals()

        Cursor.Current = Cursors.WaitCursor
        ' Set Status of buttons

        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        Dim i As Integer = 0
        Dim FCust, FName, FCustF As String
        ' Same index layout as PrAgedList: 1 invoice amount, 2 current, 3 30 - 45, 4 45 - 60, 5
        ' over 60, 6 balance. Total(1) is accumulated but not printed; the row shows indices 2 to
        ' 6.
        Dim Total(6) As Double
        Dim GrandTotal(6) As Double

        FCust = txtCust_Code.Text.ToString().Trim()
        If FCust.ToString().Length > 0 Then
            If FCust.ToString().Length < 20 Then
                FCust = FillInSpace(FCust.ToString(), 20)
            End If
        End If

        Dim InvDate As Date
        Dim CurrDate As Date

        Dim CurrInv As Int64
        Dim AgeInv As Int64
        Dim EarlyInv As Boolean
        Dim ValidInv As Boolean

        Dim InvTot, OutTot As Double

        Dim RCustomer1 As RenderTable = New RenderTable(Pdoc)
        Dim RTable1 As RenderTable = New RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        SysVar.TSysValueTable.First()

        Pdoc.PageLayout.PageHeader = RCustomer1

        RCustomer1.Cols(0).SizingMode = TableSizingModeEnum.Star
        RCustomer1.Cols(1).SizingMode = TableSizingModeEnum.Star
        RCustomer1.Cols(2).SizingMode = TableSizingModeEnum.Star

        RCustomer1.Style.Spacing.Bottom = "2mm"

        RCustomer1.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Near
        RCustomer1.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        RCustomer1.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Far

        RCustomer1.Cells(0, 0).SpanCols = 3
        RCustomer1.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center

        RCustomer1.Cells(0, 0).Text = GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        RCustomer1.Cells(0, 0).Style.FontSize = 12
        RCustomer1.Cells(0, 0).Style.FontBold = True
        RCustomer1.Cells(0, 0).Style.FontUnderline = True

        RCustomer1.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        RCustomer1.Cells(1, 0).Style.FontSize = 10
        RCustomer1.Cells(1, 0).Style.FontBold = True

        RCustomer1.Cells(1, 1).Text = "A/R AGING LIST"
        RCustomer1.Cells(1, 1).Style.FontSize = 10
        RCustomer1.Cells(1, 1).Style.FontBold = True
        RCustomer1.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        RCustomer1.Cells(1, 2).Style.FontSize = 10
        RCustomer1.Cells(1, 2).Style.FontBold = True

        RCustomer1.Cells(2, 0).SpanCols = 3
        RCustomer1.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        RCustomer1.Cells(2, 0).Text = "Aging To Invoice Date: " & Format(C1DToDate.Value, "MMMM dd, yyyy")
        RCustomer1.Cells(2, 0).Style.FontSize = 10
        RCustomer1.Cells(2, 0).Style.FontBold = True

        i = 0

        RTable1.RowGroups(0, 1).PageHeader = True

        RTable1.Cells(0, 0).Text = "CUSTOMER NAME"
        RTable1.Cells(0, 1).Text = "CURRENT"
        RTable1.Cells(0, 2).Text = "30 - 45 DAYS"
        RTable1.Cells(0, 3).Text = "45 - 60 DAYS"
        RTable1.Cells(0, 4).Text = "> 60 DAYS"
        RTable1.Cells(0, 5).Text = "BALANCE"

        ' The wide first column holds name, contact and phone in one cell; the six widths add up
        ' to 7.8.
        RTable1.Cols(0).Width = 3.6
        RTable1.Cols(1).Width = 0.8
        RTable1.Cols(2).Width = 0.9
        RTable1.Cols(3).Width = 0.8
        RTable1.Cols(4).Width = 0.8
        RTable1.Cols(5).Width = 0.9

        RTable1.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Far
        RTable1.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Far
        RTable1.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Far
        RTable1.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Far
        RTable1.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Far

        RTable1.Cells(0, 0).Text = "CUSTOMER NAME"
        RTable1.Cells(0, 0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 8, System.Drawing.FontStyle.Bold)
        RTable1.Cells(0, 1).Text = "CURRENT"
        RTable1.Cells(0, 1).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 8, System.Drawing.FontStyle.Bold)
        RTable1.Cells(0, 2).Text = "30 - 45 DAYS"
        RTable1.Cells(0, 2).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 8, System.Drawing.FontStyle.Bold)
        RTable1.Cells(0, 3).Text = "45 - 60 DAYS"
        RTable1.Cells(0, 3).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 8, System.Drawing.FontStyle.Bold)
        RTable1.Cells(0, 4).Text = "> 60 DAYS"
        RTable1.Cells(0, 4).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 8, System.Drawing.FontStyle.Bold)
        RTable1.Cells(0, 5).Text = "BALANCE"
        RTable1.Cells(0, 5).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 8, System.Drawing.FontStyle.Bold)

        RTable1.Rows(0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 8, System.Drawing.FontStyle.Bold)
        RTable1.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        RTable1.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        RTable1.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        i = 1

        CurrInv = 0
        AgeInv = 0
        EarlyInv = True
        ValidInv = True

        ' * First Loop thru Database
        For Index As Integer = 1 To 6 Step 1
            GrandTotal(Index) = 0.0
        Next Index

        lblMsg.Visible = True
        lblMsg.Text = "Processing Aging List..."
        lblMsg.Refresh()

        CurrDate = C1DToDate.Value

        InvTot = 0.0
        OutTot = 0.0
        CheckCents(Str(OutTot).ToString())

        SysVar.TCustomerTable.ActiveIndex = "CUSTOMER_COMPANY"
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_STATUS"

        ' Same DUE scope set-up as PrAged45, undone by ResetScope near the end.
        If FCust.ToString().Trim().Length > 0 Then
            SysVar.TCustomerTable.Find("CUST_ID:" & PrepareStr(FCust.ToString()), "CUSTOMER_CUSTID", False, False)
            SysVar.TInvoiceTable.SetScope("STATUS:'DUE ';CUST_ID:" & PrepareStr(FCust.ToString()), "STATUS:'DUE ';CUST_ID:" & PrepareStr(FCust.ToString()))
        Else
            SysVar.TInvoiceTable.SetScope("STATUS:'DUE '", "STATUS:'DUE '")
            SysVar.TCustomerTable.First()
        End If

        SysVar.TInvoiceTable.First()

        ' Loop thru Customer Table
        While SysVar.TCustomerTable.EndOfTable = False

            ' The id is used as stored, as in PrAged45.
            FCustF = GetStrData(SysVar.TCustomerTable, "Cust_Id").ToString()

            If SysVar.TInvoiceTable.Find("STATUS:'DUE ';CUST_ID:" & PrepareStr(FCustF.ToString()), "INVOICE_STATUS", True, False) = True Then

                For Index As Integer = 1 To 6 Step 1
                    Total(Index) = 0.0
                Next Index

                EarlyInv = False

                While GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString() = FCustF.ToString() And SysVar.TInvoiceTable.EndOfTable = False

                    ValidInv = True

                    If SysVar.TInvoiceTable.Get("InvDate").IsNull = True Then
                        ValidInv = True
                        InvDate = Now.Date
                    Else
                        InvDate = SysVar.TInvoiceTable.Get("InvDate").Value

                        If InvDate.Date <= CurrDate.Date Then
                            ValidInv = True
                        Else
                            ValidInv = False
                        End If
                    End If

                    If ChkBadDebt.Checked = False Then
                        If GetBooleanData(SysVar.TInvoiceTable, "BadDebt") = True Then
                            ValidInv = False
                        End If
                    End If

                    If GetStrData(SysVar.TInvoiceTable, "InvStat").ToString.Trim.ToUpper = "OPEN" Then
                        ValidInv = False
                    End If

                    If GetBooleanData(SysVar.TInvoiceTable, "Void") = True Then
                        ValidInv = False
                    End If

                    If ValidInv = True Then

                        CurrInv = GetInt64Data(SysVar.TInvoiceTable, "Invoice")
                        OutTot = 0.0
                        InvTot = 0.0

                        OutTot = GetDoubleData(SysVar.TInvoiceTable, "OutStand")
                        InvTot = GetDoubleData(SysVar.TInvoiceTable, "Total")

                        ' Any invoice with a non-zero OutStand marks the customer as having a row
                        ' to print, and its balance is bucketed with the same D-30, D-45 and D-60
                        ' limits as PrAgedList. For example, a balance of 100 on an invoice 40
                        ' days old adds 100 to Total(3) and to Total(6).
                        If OutTot <> 0.0 Then
                            EarlyInv = True
                            Total(1) = Total(1) + InvTot

                            ' Set Total(2), Total(3), Total(4)
                            If InvDate.Date >= DateAdd(DateInterval.Day, -30, CurrDate.Date) Then
                                Total(2) = Total(2) + OutTot
                            Else
                                If InvDate.Date >= DateAdd(DateInterval.Day, -45, CurrDate.Date) Then
                                    Total(3) = Total(3) + OutTot
                                Else
                                    If InvDate.Date >= DateAdd(DateInterval.Day, -60, CurrDate.Date) Then
                                        Total(4) = Total(4) + OutTot
                                    Else
                                        Total(5) = Total(5) + OutTot
                                    End If
                                End If
                            End If
                            Total(6) = Total(6) + OutTot
                        End If

                        For Index As Integer = 1 To 6 Step 1
                            Total(Index) = Math.Round(Total(Index), 2)
                        Next Index

                    End If
                    SysVar.TInvoiceTable.Next()
                End While


                ' Customers whose DUE invoices all had a zero balance or failed the checks get no
                ' row at all.
                If EarlyInv = True Then

                    ' Name, contact in brackets and the formatted phone share the first cell; an
                    ' empty contact still prints the empty brackets.
                    FName = GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim() & "  (" & GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim & ")"
                    RTable1.Cells(i, 0).Text = FName.ToString() & "  " & ReturnPhoneFormat(GetStrData(SysVar.TCustomerTable, "Phone").ToString())
                    RTable1.Cells(i, 1).Text = Format(Total(2), "$###,###,##0.00")
                    RTable1.Cells(i, 2).Text = Format(Total(3), "$###,###,##0.00")
                    RTable1.Cells(i, 3).Text = Format(Total(4), "$###,###,##0.00")
                    RTable1.Cells(i, 4).Text = Format(Total(5), "$###,###,##0.00")
                    RTable1.Cells(i, 5).Text = Format(Total(6), "$###,###,##0.00")

                    RTable1.Rows(i).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 8, System.Drawing.FontStyle.Regular)
                    i = i + 1

                    For Index As Integer = 1 To 6 Step 1
                        GrandTotal(Index) = GrandTotal(Index) + Total(Index)
                        GrandTotal(Index) = Math.Round(GrandTotal(Index), 2)
                    Next Index

                    ' Reset so the next customer starts with no row pending.
                    EarlyInv = False

                End If

                If FCust.ToString.Trim.Length > 0 Then
                    Exit While
                End If
            End If

            SysVar.TCustomerTable.Next()
        End While

        ' The grand totals row follows the last customer row directly, with no blank row before
        ' it, and prints indices 2 to 6.
        RTable1.Cells(i, 0).Text = " GRAND TOTALS:"

        RTable1.Cells(i, 1).Text = Format(GrandTotal(2), "$###,###,##0.00")
        RTable1.Cells(i, 2).Text = Format(GrandTotal(3), "$###,###,##0.00")
        RTable1.Cells(i, 3).Text = Format(GrandTotal(4), "$###,###,##0.00")
        RTable1.Cells(i, 4).Text = Format(GrandTotal(5), "$###,###,##0.00")
        RTable1.Cells(i, 5).Text = Format(GrandTotal(6), "$###,###,##0.00")

        RTable1.Rows(i).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 8, System.Drawing.FontStyle.Bold)
        i = i + 1

        RTable1.CellStyle.FontSize = 8
        RTable1.CellStyle.Padding.All = "1mm"
        RTable1.Style.Borders.All = New LineDef("1pt", Color.Black)
        RTable1.Style.GridLines.All = New LineDef("1pt", Color.Black)
        RTable1.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        RTable1.Style.GridLines.Vert = New LineDef("1pt", Color.Black)

        Pdoc.Body.Children.Add(RTable1)

        RTable1 = Nothing
        RCustomer1 = Nothing

        lblMsg.Visible = False

        ' Clears the DUE scope for the rest of the program.
        SysVar.TInvoiceTable.ResetScope()

        i = 0
        FName = Nothing
        FCust = Nothing
        FCustF = Nothing
        Total = Nothing
        GrandTotal = Nothing
        InvTot = 0.0
        OutTot = 0.0

        InvDate = Nothing
        CurrDate = Nothing
        CurrInv = 0
        EarlyInv = False
        ValidInv = False

        Cursor.Current = Cursors.Default


    End Sub

    ''' <summary>
    ''' The two layout boxes exclude each other: ticking one clears the other. Clearing fires the
    ''' other box's handler too, but with Checked False it does nothing, so the pair cannot loop.
    ''' </summary>
    Private Sub ChkSummary_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSummary.CheckedChanged

        If ChkSummary.Checked = True Then
            ChkOver45.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Counterpart of ChkSummary_CheckedChanged; with both boxes unticked the full list is built.
    ''' </summary>
    Private Sub ChkOver45_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkOver45.CheckedChanged

        If ChkOver45.Checked = True Then
            ChkSummary.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' After confirmation, builds the chosen report, exports it as AGING.PDF into the user data
    ''' folder, looks up the e-mail address of the customer in the code box and opens the EMail
    ''' dialog with that address and the file name. The button is only enabled once a customer code
    ''' is present.
    ''' </summary>
    Private Sub btnEMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEMail.Click

        If MsgBox("E-Mail Aging List in PDF format?", MsgBoxStyle.YesNo, "E-Mail A/R Aging List") = MsgBoxResult.Yes Then

            btnPreview.Enabled = False
            btnExit.Enabled = False
            btnPrint.Enabled = False
            btnEMail.Enabled = False

            Cursor.Current = Cursors.WaitCursor

            Dim MyForm As frmStatus
            MyForm = New frmStatus
            MyForm.Show("Creating PDF File.... Please wait.....")

            Pdoc.Clear()

            If ChkSummary.Checked = True Then
                PrintSubTotals()
            Else
                If ChkOver45.Checked = True Then
                    PrAged45()
                Else
                    PrAgedList()
                End If
            End If

            Cursor.Current = Cursors.WaitCursor

            ' The fixed name AGING.PDF is also handed to the EMail dialog below, so the two names
            ' must stay the same.
            Pdoc.Export(ReturnUserDataPath.ToString & "AGING.PDF", True)
            Cursor.Current = Cursors.WaitCursor

            MyForm.Dispose()

            Dim FCust As String
            Dim CustEmail As String

            FCust = ""
            CustEmail = ""
            FCust = txtCust_Code.Text.ToString().Trim()
            FCust = FillInSpace(FCust.ToString(), 20)

            ' If the customer is not found, the address stays empty and the dialog opens without
            ' one.
            If SysVar.TCustomerTable.Find("CUST_ID:" & PrepareStr(FCust.ToString()), "CUSTOMER_CUSTID", False, False) Then

                CustEmail = GetStrData(SysVar.TCustomerTable, "EMail").ToString.Trim.ToLower
            End If

            Dim Sbj, Atch As String

            Sbj = "A/R Aging List Attached in PDF format"
            Atch = "Re: A/R Aging List"

            ' Receives the customer address, Sbj, the exported file name and Atch, in that order.
            Dim Email1 As EMail = New EMail(CustEmail.ToString(), Sbj.ToString(), "AGING.PDF", Atch.ToString())
            Email1.ShowDialog()

            Email1.Dispose()

            Me.Refresh()
            Cursor.Current = Cursors.Default

            ' All four buttons come back enabled here, e-mail included, since a customer code was
            ' needed to enable this button in the first place.
            btnPreview.Enabled = True
            btnExit.Enabled = True
            btnEMail.Enabled = True
            btnPrint.Enabled = True


            CustEmail = Nothing
            FCust = Nothing
            Sbj = Nothing
            Atch = Nothing

            System.GC.Collect()

        End If

    End Sub


End Class
