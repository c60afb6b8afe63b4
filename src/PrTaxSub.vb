''' <summary>
''' Windows form that builds a sales tax summary of receivables and payables for a chosen date
''' range. Preview and Print both check the two date pickers, disable the buttons, call PrintSumm to
''' fill the shared Pdoc print document, generate it and hand it to a PreviewNew window, then clear
''' Pdoc so the next run starts empty. PrintSumm filters and scans the invoice, transaction, payable
''' and payment tables held in SysVar, sums their money columns into arrays and lays the totals out
''' as a two-column table under a repeating page header. Pdoc is reused for every run and is
''' disposed only when the form closes.
''' </summary>
Public Class PrTaxSub
    ''' <summary>
    ''' Pdoc is reused by every preview and print, so it is released once here, when the form goes
    ''' away, rather than after each run.
    ''' </summary>
    Private Sub PrTaxSub_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Turns Enter into Tab so the user can step through the date pickers and buttons with Enter;
    ''' marking the key handled stops the focused control from also acting on it.
    ''' </summary>
    Private Sub PrTaxSub_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            System.Windows.Forms.SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrTaxSub_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.btnExit, "Close and Exit Print Sales Tax Summary")

        ToolTip.SetToolTip(Me.btnPrint, "Print Sales Tax Summary directly to Printer")

        ToolTip.SetToolTip(Me.btnPreview, "Preview Sales Tax Summary")

        ToolTip.SetToolTip(Me.C1DFromDate, "Print From A/R and A/P Invoice / Receipt Date")

        ToolTip.SetToolTip(Me.C1DToDate, "Print To A/R and A/P Invoice / Receipt Date")

        ' The default range ends today and starts 30 days earlier, so with both ends inclusive it
        ' covers 31 calendar days; only the date part is kept, so no time of day reaches the
        ' filters.
        Me.C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        Me.C1DToDate.Value = Now.Date

        Cursor.Current = Cursors.Default
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Preview path: validate the range, build the report into Pdoc, show it modally, then reset
    ''' Pdoc and the buttons.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim dDateF As Date
        Dim dDateT As Date

        ' The To date is checked before the From date, so when both are empty only the To message
        ' appears.
        If Me.C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To A/R and A/P Invoice / Receipt Date!", MsgBoxStyle.OkOnly, "TO A/R and A/P Invoice / Receipt Date Validation")
            Exit Sub
        End If
        If Me.C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From A/R and A/P Invoice / Receipt Date!", MsgBoxStyle.OkOnly, "From A/R and A/P Invoice / Receipt Date Validation")
            Exit Sub
        End If

        dDateF = CDate(Me.C1DFromDate.Value)
        dDateT = CDate(Me.C1DToDate.Value)

        ' Comparing only the Date parts ignores the time of day, so equal days pass; a From date
        ' even one day after the To date stops here before any table is filtered.
        If CDate(dDateF.Date) > CDate(dDateT.Date) Then
            MsgBox("Error in A/R and A/P Invoice / Receipt Date Range!", MsgBoxStyle.OkOnly, "A/R and A/P Invoice / Receipt Date Range Validation")
            Exit Sub
        End If

        ' The buttons stay disabled while the report is built and shown, so a second click cannot
        ' start another PrintSumm on the same Pdoc.
        Cursor.Current = Cursors.WaitCursor
        Me.btnPreview.Enabled = False
        Me.btnExit.Enabled = False
        Me.btnPrint.Enabled = False

        PrintSumm()

        ' PrintSumm only adds content to Pdoc; Generate lays that content out into pages, which
        ' must be done before the document is handed to the preview window.
        Pdoc.Generate()
        ' The third argument is False here and True in the print path. ShowDialog blocks until the
        ' window closes, so the Clear below runs only after the user is done with it.
        Dim frm As New PreviewNew(Pdoc, "Print Sales Tax Summary", False)
        frm.ShowDialog(Me)
        frm.Dispose()

        ' Clear empties Pdoc so the next PrintSumm call starts from a blank document instead of
        ' adding a second copy of the tables.
        Pdoc.Clear()
        GC.Collect()

        Me.btnPreview.Enabled = True
        Me.btnExit.Enabled = True
        Me.btnPrint.Enabled = True
        dDateF = Nothing
        dDateT = Nothing
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Same checks and build as the preview path; it differs in passing True to PreviewNew and
    ''' opening the window with Show instead of ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim dDateF As Date
        Dim dDateT As Date

        If Me.C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To A/R and A/P Invoice / Receipt Date!", MsgBoxStyle.OkOnly, "TO A/R and A/P Invoice / Receipt Date Validation")
            Exit Sub
        End If
        If Me.C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From A/R and A/P Invoice / Receipt Date!", MsgBoxStyle.OkOnly, "From A/R and A/P Invoice / Receipt Date Validation")
            Exit Sub
        End If

        dDateF = CDate(Me.C1DFromDate.Value)
        dDateT = CDate(Me.C1DToDate.Value)

        If CDate(dDateF.Date) > CDate(dDateT.Date) Then
            MsgBox("Error in A/R and A/P Invoice / Receipt Date Range!", MsgBoxStyle.OkOnly, "A/R and A/P Invoice / Receipt Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        Me.btnPreview.Enabled = False
        Me.btnExit.Enabled = False
        Me.btnPrint.Enabled = False
        Cursor.Current = Cursors.WaitCursor

        PrintSumm()

        Pdoc.Generate()
        Dim frm As New PreviewNew(Pdoc, "Print Sales Tax Summary", True)
        frm.Show(Me)
        frm.Dispose()

        Pdoc.Clear()
        GC.Collect()
        ' Gives focus back to this form after the window has been opened.
        Me.Focus()
        Cursor.Current = Cursors.Default
        Me.btnPreview.Enabled = True
        Me.btnExit.Enabled = True
        Me.btnPrint.Enabled = True

        dDateF = Nothing
        dDateT = Nothing
    End Sub
    ''' <summary>
    ''' Builds the whole report into Pdoc in a fixed order: page layout and page header, the column
    ''' header row, receivable sums, receipt sums, bad-debt deductions, then payable sums, each
    ''' followed by its rows. Each table gets a filter, is scanned from First until EndOfTable, and
    ''' has its filter reset before the next table is used.
    ''' </summary>
    Private Sub PrintSumm()
        ' Slots 1 to 11 follow the invoice columns read below in the same order, and slot 12 holds
        ' the receipts total.
        Dim totSubTot(0 To 13) As Double
        Dim tb As C1.C1Preview.RenderTable
        Dim COL As C1.C1Preview.RenderTable
        Dim iDateF As Date
        Dim iDateT As Date

        ' tb becomes the page header repeated on every page; COL holds the description and value
        ' rows of the body.
        tb = New C1.C1Preview.RenderTable(Pdoc)
        COL = New C1.C1Preview.RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        ' Moves the system table to its first record so the Company field read below comes from
        ' it.
        SysVar.TSysValueTable.First()

        '-----Report Header------
        Pdoc.PageLayout.PageHeader = tb
        ' Three fixed columns in the header: date on the left, title in the centre, page number on
        ' the right.
        tb.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Fixed
        tb.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Fixed
        tb.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Fixed

        tb.Style.Spacing.Bottom = "2mm"

        tb.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        tb.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tb.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        ' Row 0 spans all three columns so the company name is centred across the full page width.
        tb.Cells(0, 0).SpanCols = 3
        tb.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tb.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        tb.Cells(0, 0).Style.FontSize = 12
        tb.Cells(0, 0).Style.FontBold = True
        tb.Cells(0, 0).Style.FontUnderline = True

        tb.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        tb.Cells(1, 0).Style.FontSize = 10
        tb.Cells(1, 0).Style.FontBold = True
        tb.Cells(1, 1).Text = "SALES TAX SUMMARY"
        tb.Cells(1, 1).Style.FontSize = 10
        tb.Cells(1, 1).Style.FontBold = True
        ' PageNo and PageCount in brackets are C1Preview tags filled in for each page during
        ' Generate, e.g. "Page: 2 of  3".
        tb.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        tb.Cells(1, 2).Style.FontSize = 10
        tb.Cells(1, 2).Style.FontBold = True

        tb.Cells(2, 0).SpanCols = 3
        tb.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tb.Cells(2, 0).Text = "From A/R and A/P Invoice / Receipt Date: " & Format(Me.C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(Me.C1DToDate.Value, "MMM dd, yyyy")
        tb.Cells(2, 0).Style.FontSize = 10
        tb.Cells(2, 0).Style.FontBold = True

        tb.Cells(3, 0).SpanCols = 3
        tb.Cells(3, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tb.Cells(3, 0).Text = "Total Invoiced for the Period MINUS Bad Debts Marked"
        tb.Cells(3, 0).Style.FontSize = 10
        tb.Cells(3, 0).Style.FontBold = True

        '-----Col Headers-----
        Dim colCount As Integer = 0
        colCount = 0

        ' Marks row 0 as a page header group, so the DESCRIPTION and VALUE row repeats at the top
        ' of every page the table runs onto.
        COL.RowGroups(0, 1).PageHeader = True

        COL.Cells(0, 0).Text = "DESCRIPTION"
        COL.Cells(0, 1).Text = "VALUE"
        COL.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        COL.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        COL.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        COL.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        COL.Cols(0).Width = 4
        COL.Cols(1).Width = 1.5
  
        COL.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        COL.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        ' Row 0 is the header, so detail rows start at 1; every later row advances colCount by
        ' one, and rows given only a back colour serve as grey separator lines.
        colCount = 1

        Dim k As Integer = 0
        Dim cntRs As Double = 0

        For k = 1 To 13
            totSubTot(k) = 0
        Next

        ' The scans below run on the UI thread, so the label is refreshed now; otherwise it would
        ' not repaint until PrintSumm ends.
        Me.lblMsg.Visible = True
        Me.lblMsg.Text = "Processing Sales Summary List..."
        Me.lblMsg.Refresh()

        ' iDateT holds the From date and iDateF the To date; every filter below uses iDateT as the
        ' lower bound and iDateF as the upper bound, both inclusive.
        iDateF = CDate(Me.C1DToDate.Value)
        iDateT = CDate(Me.C1DFromDate.Value)

        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_CUSTDATE"
        ' Picks invoices dated in the range that are not void; void invoices are also left out of
        ' the bad-debt pass further down.
        SysVar.TInvoiceTable.SetFilter("(INVDATE >= '" & SysFunc.RetDBFromDateFormatTime(iDateT.Date) & "' AND INVDATE <= '" & SysFunc.RetDBDateFormatTime(iDateF.Date) & "') AND VOID = False", True)

        SysVar.TInvoiceTable.First()
        Do While SysVar.TInvoiceTable.EndOfTable = False
            ' cntRs counts the invoices in range, and each row adds its eleven money columns into
            ' slots 1 to 11.
            cntRs = cntRs + 1
            totSubTot(1) = totSubTot(1) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "SubTot")
            totSubTot(2) = totSubTot(2) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Discount")
            totSubTot(3) = totSubTot(3) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "InvTotal")
            totSubTot(4) = totSubTot(4) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "PST")
            totSubTot(5) = totSubTot(5) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "GST")
            totSubTot(6) = totSubTot(6) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax1")
            totSubTot(7) = totSubTot(7) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Interest")
            totSubTot(8) = totSubTot(8) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "HandShip")
            totSubTot(9) = totSubTot(9) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total")
            totSubTot(10) = totSubTot(10) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Amt_Paid")
            totSubTot(11) = totSubTot(11) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OutStand")

            ' Running totals are rounded to cents after every record so floating-point error
            ' cannot build up: 0.1 plus 0.2 gives 0.30000000000000004, which rounds back to 0.3.
            For k = 1 To 11
                totSubTot(k) = Math.Round(totSubTot(k), 2)
            Next

            SysVar.TInvoiceTable.Next()
        Loop

        SysVar.TInvoiceTable.ResetFilter()

        'Receipts Total
        SysVar.TTransTable.ActiveIndex = "TRANS_TDATECUST"
        ' Transactions in the range for any customer; unlike the invoice filter there is no VOID
        ' condition.
        SysVar.TTransTable.SetFilter("TRANSDATE >= '" & SysFunc.RetDBFromDateFormatTime(iDateT.Date) & "' AND TRANSDATE <= '" & SysFunc.RetDBDateFormatTime(iDateF.Date) & "'", True)
        SysVar.TTransTable.First()
        Do While SysVar.TTransTable.EndOfTable = False
            ' Every transaction whose trimmed, upper-cased TransType is not "I" counts as a
            ' receipt, so "i " is skipped as well, while a blank type is counted.
            If DBFOpen.GetStrData(SysVar.TTransTable, "TransType").ToString.Trim.ToUpper <> "I" Then
                ' The sign is flipped: a Total of -150 adds 150 to slot 12, and a Total of 150
                ' takes 150 off it.
                totSubTot(12) = totSubTot(12) + (DBFOpen.GetDoubleData(SysVar.TTransTable, "Total") * -1)
                totSubTot(12) = Math.Round(totSubTot(12), 2)
            End If
            SysVar.TTransTable.Next()
        Loop

        SysVar.TTransTable.ResetFilter()

        'MINUS Bad debts
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_FROMBD"

        ' Bad debts are picked by their AsOfBd date, not INVDATE. An invoice both dated and
        ' written off in the range is added above and subtracted here, netting to zero; one
        ' written off now from an earlier period lowers the totals, which can go below zero. cntRs
        ' is not reduced, so the invoice count still includes written-off invoices.
        SysVar.TInvoiceTable.SetFilter("BadDebt = True AND (AsOfBd >= '" & SysFunc.RetDBFromDateFormatTime(iDateT.Date) & "' AND AsOfBd <= '" & SysFunc.RetDBDateFormatTime(iDateF.Date) & "') AND VOID = False", True)
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_FROMBD"

        SysVar.TInvoiceTable.First()
        Do While SysVar.TInvoiceTable.EndOfTable = False

            ' The same eleven columns are subtracted slot for slot, so every receivable figure
            ' printed below is net of bad debts.
            totSubTot(1) = totSubTot(1) - DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "SubTot")
            totSubTot(2) = totSubTot(2) - DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Discount")
            totSubTot(3) = totSubTot(3) - DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "InvTotal")
            totSubTot(4) = totSubTot(4) - DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "PST")
            totSubTot(5) = totSubTot(5) - DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "GST")
            totSubTot(6) = totSubTot(6) - DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax1")
            totSubTot(7) = totSubTot(7) - DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Interest")
            totSubTot(8) = totSubTot(8) - DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "HandShip")
            totSubTot(9) = totSubTot(9) - DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total")
            totSubTot(10) = totSubTot(10) - DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Amt_Paid")
            totSubTot(11) = totSubTot(11) - DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OutStand")

            For k = 1 To 11
                totSubTot(k) = Math.Round(totSubTot(k), 2)
            Next

            SysVar.TInvoiceTable.Next()
        Loop
        SysVar.TInvoiceTable.ResetFilter()

        '----Report Detail            
        COL.Cells(colCount, 0).Text = "RECEIVABLES TOTALS "
        COL.Rows(colCount).Style.BackColor = Color.FromArgb(225, 225, 225)
        colCount = colCount + 1

        COL.Cells(colCount, 0).Text = "Total Number of Invoices: "
        ' Count format with thousands separators: 1234 prints as "1,234" and 0 as "0".
        COL.Cells(colCount, 1).Text = Format(cntRs, "###,###,##0")
        colCount = colCount + 1

        COL.Cells(colCount, 0).Text = "Total Invoice Amount $$: "
        ' Money format: 1234.5 prints as "$1,234.50".
        COL.Cells(colCount, 1).Text = Format(totSubTot(1), "$###,###,##0.00")
        COL.Rows(colCount).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        colCount = colCount + 1

        COL.Cells(colCount, 0).Text = "Minus Total Discount $$: "
        ' The parentheses are literal characters in the format, so 25 prints as "($25.00)" to mark
        ' a deduction; the value itself is not subtracted from any other row.
        COL.Cells(colCount, 1).Text = Format(totSubTot(2), "($###,###,##0.00)")
        COL.Rows(colCount).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        colCount = colCount + 1

        COL.Rows(colCount).Style.BackColor = Color.FromArgb(225, 225, 225)
        colCount = colCount + 1

        COL.Cells(colCount, 0).Text = "Sub Total - Total Invoiced before Taxes $$: "
        ' The row is labelled as before taxes but shows slot 3, the summed InvTotal column.
        COL.Cells(colCount, 1).Text = Format(totSubTot(3), "$###,###,##0.00")
        COL.Rows(colCount).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        colCount = colCount + 1

        ' The GST label comes from GetTaxText for the To date, parsed from the picker's Text; the
        ' PST and other tax labels come from SysVar text. GST is in slot 5 and PST in slot 4.
        COL.Cells(colCount, 0).Text = SysFunc.GetTaxText("GST", CDate(C1DToDate.Text).Date).ToString().Trim & " $$: "
        COL.Cells(colCount, 1).Text = Format(totSubTot(5), "$###,###,##0.00")
        COL.Rows(colCount).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        colCount = colCount + 1

        COL.Cells(colCount, 0).Text = SysVar.iPstText.ToString().Trim & " $$: "
        COL.Cells(colCount, 1).Text = Format(totSubTot(4), "$###,###,##0.00")
        COL.Rows(colCount).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        colCount = colCount + 1

        COL.Cells(colCount, 0).Text = SysVar.iOtherTax1Text.ToString().Trim & " $$: "
        COL.Cells(colCount, 1).Text = Format(totSubTot(6), "$###,###,##0.00")
        COL.Rows(colCount).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        colCount = colCount + 1

        COL.Cells(colCount, 0).Text = "Total Handling / Shipping $$: "
        COL.Cells(colCount, 1).Text = Format(totSubTot(8), "$###,###,##0.00")
        COL.Rows(colCount).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        colCount = colCount + 1

        COL.Rows(colCount).Style.BackColor = Color.FromArgb(225, 225, 225)
        colCount = colCount + 1

        COL.Cells(colCount, 0).Text = "Total Sales Plus Taxes $$: "
        COL.Cells(colCount, 1).Text = Format(totSubTot(9), "$###,###,##0.00")
        COL.Rows(colCount).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        colCount = colCount + 1

        COL.Rows(colCount).Style.BackColor = Color.FromArgb(225, 225, 225)
        colCount = colCount + 1

        ' The receipts row is shaded grey, unlike the other value rows.
        COL.Cells(colCount, 0).Text = "Total Receipts for the period $$: "
        COL.Cells(colCount, 1).Text = Format(totSubTot(12), "$###,###,##0.00")
        COL.Rows(colCount).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        COL.Rows(colCount).Style.BackColor = Color.FromArgb(225, 225, 225)
        colCount = colCount + 1

        COL.Rows(colCount).Style.BackColor = Color.FromArgb(225, 225, 225)
        colCount = colCount + 1

        COL.Cells(colCount, 0).Text = "PAYABLES TOTALS "
        COL.Rows(colCount).Style.BackColor = Color.FromArgb(225, 225, 225)
        colCount = colCount + 1

        ' Payable sums use slots 1 to 8 in the order the columns are read below, with their own
        ' invoice count in cntN.
        Dim totSubPay(0 To 9) As Double
        Dim cntN As Double = 0

        For k = 1 To 9
            totSubPay(k) = 0
        Next

        cntN = 0

        SysVar.TPayableTable.ActiveIndex = "PAYABLE_INVOICE"
        ' Payables are picked by INVDATE only; there is no VOID or bad-debt condition for them.
        SysVar.TPayableTable.SetFilter("(INVDATE >= '" & SysFunc.RetDBFromDateFormatTime(iDateT.Date) & "' AND INVDATE <= '" & SysFunc.RetDBDateFormatTime(iDateF.Date) & "')", True)

        SysVar.TPayableTable.First()

        Do While SysVar.TPayableTable.EndOfTable = False

            cntN = cntN + 1
            totSubPay(1) = totSubPay(1) + DBFOpen.GetDoubleData(SysVar.TPayableTable, "Amount")
            totSubPay(2) = totSubPay(2) + DBFOpen.GetDoubleData(SysVar.TPayableTable, "GST")
            totSubPay(3) = totSubPay(3) + DBFOpen.GetDoubleData(SysVar.TPayableTable, "PST")
            totSubPay(4) = totSubPay(4) + DBFOpen.GetDoubleData(SysVar.TPayableTable, "OtherTax1")
            totSubPay(5) = totSubPay(5) + DBFOpen.GetDoubleData(SysVar.TPayableTable, "SubTot")
            totSubPay(6) = totSubPay(6) + DBFOpen.GetDoubleData(SysVar.TPayableTable, "Freight")
            totSubPay(7) = totSubPay(7) + DBFOpen.GetDoubleData(SysVar.TPayableTable, "OtherAmt")
            totSubPay(8) = totSubPay(8) + DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total")

            For k = 1 To 8
                totSubPay(k) = Math.Round(totSubPay(k), 2)
            Next

            SysVar.TPayableTable.Next()
        Loop
        SysVar.TPayableTable.ResetFilter()

        'Payable Receipts
        SysVar.TPayCashTable.ActiveIndex = "PAYCASH_PAYDATE"

        SysVar.TPayCashTable.SetFilter("PAYDATE >= '" & SysFunc.RetDBFromDateFormatTime(iDateT.Date) & "' AND PAYDATE <= '" & SysFunc.RetDBDateFormatTime(iDateF.Date) & "'", True)
        SysVar.TPayCashTable.First()
        Do While SysVar.TPayCashTable.EndOfTable = False
            totSubPay(9) = totSubPay(9) + (DBFOpen.GetDoubleData(SysVar.TPayCashTable, "Amount") * -1)
            totSubPay(9) = Math.Round(totSubPay(9), 2)
            SysVar.TPayCashTable.Next()
        Loop

        SysVar.TPayCashTable.ResetFilter()

        COL.Cells(colCount, 0).Text = "Total A/P Invoices: "
        COL.Cells(colCount, 1).Text = Format(cntN, "###,###,##0")
        COL.Rows(colCount).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        colCount = colCount + 1

        ' The row is labelled as before taxes and shows slot 1, the summed Amount column.
        COL.Cells(colCount, 0).Text = "Total A/P Invoice Amount before taxes $$: "
        COL.Cells(colCount, 1).Text = Format(totSubPay(1), "$###,###,##0.00")
        COL.Rows(colCount).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        colCount = colCount + 1

        COL.Cells(colCount, 0).Text = SysFunc.GetTaxText("GST", CDate(C1DToDate.Text).Date).ToString().Trim & " $$: "
        COL.Cells(colCount, 1).Text = Format(totSubPay(2), "$###,###,##0.00")
        COL.Rows(colCount).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        colCount = colCount + 1

        COL.Cells(colCount, 0).Text = SysVar.iPstText.ToString().Trim & " $$: "
        COL.Cells(colCount, 1).Text = Format(totSubPay(3), "$###,###,##0.00")
        COL.Rows(colCount).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        colCount = colCount + 1

        COL.Cells(colCount, 0).Text = SysVar.iOtherTax1Text.ToString().Trim & " $$: "
        COL.Cells(colCount, 1).Text = Format(totSubPay(4), "$###,###,##0.00")
        COL.Rows(colCount).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        colCount = colCount + 1

        COL.Rows(colCount).Style.BackColor = Color.FromArgb(225, 225, 225)
        colCount = colCount + 1

        ' SubTot sits in slot 5 because it is read after the three tax columns, not before them.
        COL.Cells(colCount, 0).Text = "Payables Sub-Total $$: "
        COL.Cells(colCount, 1).Text = Format(totSubPay(5), "$###,###,##0.00")
        COL.Rows(colCount).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        colCount = colCount + 1

        COL.Cells(colCount, 0).Text = "Freight Paid $$: "
        COL.Cells(colCount, 1).Text = Format(totSubPay(6), "$###,###,##0.00")
        COL.Rows(colCount).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        colCount = colCount + 1

        COL.Cells(colCount, 0).Text = "Other Amounts $$: "
        COL.Cells(colCount, 1).Text = Format(totSubPay(7), "$###,###,##0.00")
        COL.Rows(colCount).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        colCount = colCount + 1

        COL.Rows(colCount).Style.BackColor = Color.FromArgb(225, 225, 225)
        colCount = colCount + 1

        COL.Cells(colCount, 0).Text = "Total Payables Paid $$: "
        COL.Cells(colCount, 1).Text = Format(totSubPay(8), "$###,###,##0.00")
        COL.Rows(colCount).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        colCount = colCount + 1

        COL.Rows(colCount).Style.BackColor = Color.FromArgb(225, 225, 225)
        colCount = colCount + 1

        COL.Rows(colCount).Style.BackColor = Color.FromArgb(225, 225, 225)
        colCount = colCount + 1

        ' The last figure nets GST collected on receivables against GST on payables: 1,300.00
        ' minus 450.00 prints "$850.00". The receivable side is taken after bad debts.
        COL.Cells(colCount, 0).Text = "Total = A/R - A/P (" & SysFunc.GetTaxText("GST", CDate(C1DToDate.Text).Date).ToString().Trim & ") $$: "
        COL.Cells(colCount, 1).Text = Format(totSubTot(5) - totSubPay(2), "$###,###,##0.00")
        COL.Rows(colCount).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        colCount = colCount + 1

        COL.Rows(colCount).Style.BackColor = Color.FromArgb(225, 225, 225)
        colCount = colCount + 1

        ' These styles apply to every cell of COL, including the rows filled in above.
        COL.CellStyle.FontSize = 9
        COL.CellStyle.Padding.All = "1mm"
        COL.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        COL.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        COL.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        COL.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)

        ' Only COL goes into the body; tb reaches the pages through the PageHeader set earlier.
        Pdoc.Body.Children.Add(COL)

        COL = Nothing
        tb = Nothing
        colCount = 0
        totSubTot = Nothing
        totSubPay = Nothing

        iDateF = Nothing
        iDateT = Nothing

        k = Nothing
        cntRs = Nothing

        ' The progress label is hidden once the report is built, so it does not stay visible while
        ' the document is shown.
        Me.lblMsg.Visible = False
        System.GC.Collect()
    End Sub

End Class
