Imports C1.C1Preview

''' <summary>
''' One customer's outstanding invoices in invoice-date order, with a running total of what is
''' still owed.
''' </summary>
Public Class PrCRunTot
    ''' <summary>
    ''' The customer code, set once by the constructor and read both by Load for the name label and
    ''' by PrintOutList for the invoice filter.
    ''' </summary>
    Private cCustId As String

    Friend Sub New(ByVal cCode As String)
        InitializeComponent()
        ' The code is stored in the width-20 form that FillInSpace gives, because the invoice
        ' filter compares it with CUST_ID in that same form.
        cCustId = FillInSpace(cCode.ToString, 20)
    End Sub

    Private Sub PrCRunTot_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
    End Sub

    Private Sub PrCRunTot_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Outstanding Invoice List by Invoice Date")
        ToolTip.SetToolTip(btnPrint, "Print Outstanding Invoice List by Invoice Date directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Outstanding Invoice List by Invoice Date")
        ToolTip.SetToolTip(ChkBadDebt, "Check - to include invoices marked as bad debt")
        ' This label text is reused as the customer row of the report, so it has to be filled
        ' before any print run.
        lblCustName.Text = cCustId.Trim & "   " & GetCustomerName(cCustId).Trim
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Preview shows the list modally; Print hands it to PreviewNew in print mode.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click, btnPrint.Click
        ' All three buttons stay disabled until the run ends, so a second click cannot add another
        ' table to Pdoc while this one is being built and shown.
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnPrint.Enabled = False
        btnExit.Enabled = False
        PrintOutList()
        Pdoc.Generate()
        ' The third argument is True only when the Print button raised the event.
        Dim preview As New PreviewNew(Pdoc, "Print Outstanding Invoice List by Invoice Date", sender Is btnPrint)
        If sender Is btnPrint Then preview.Show(Me) Else preview.ShowDialog(Me)
        preview.Dispose()
        ' The list is added to Pdoc.Body on every run, so it is cleared for the next one.
        Pdoc.Clear()
        btnPreview.Enabled = True
        btnPrint.Enabled = True
        btnExit.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub PrintOutList()
        Dim prHead As New RenderTable(Pdoc)
        Dim prTable As New RenderTable(Pdoc)
        ' Row 0 holds the column titles and row 1 the customer name, so invoice rows begin at row
        ' 2.
        Dim nLine As Integer = 2
        ' nTotal sums the invoice totals, and nRunTot sums the outstanding amounts; when the loop
        ' ends, nRunTot is the customer's whole balance.
        Dim nTotal As Double = 0
        Dim nRunTot As Double = 0

        Pdoc.PageLayout.PageSettings.Landscape = False
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        ' The Company name is read from the first record of the system values table.
        TSysValueTable.First()
        Pdoc.PageLayout.PageHeader = prHead
        prHead.Style.Spacing.Bottom = "2mm"
        prHead.Style.FontBold = True
        prHead.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        prHead.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        prHead.Cells(0, 0).SpanCols = 3
        prHead.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        prHead.Cells(0, 0).Style.FontSize = 12
        prHead.Cells(0, 0).Text = GetStrData(TSysValueTable, "Company").ToString.Trim
        prHead.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        prHead.Cells(1, 1).Text = "OUTSTANDING INVOICE LIST BY INVOICE DATE"
        ' The [PageNo] and [PageCount] tags are filled in by the print document when it is
        ' generated.
        prHead.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"

        ' Marks row 0 as a table header, so the titles repeat at the top of every page.
        prTable.RowGroups(0, 1).PageHeader = True
        prTable.Cells(0, 0).Text = "INV. DATE"
        prTable.Cells(0, 1).Text = "INVOICE"
        prTable.Cells(0, 2).Text = "P.O #"
        prTable.Cells(0, 3).Text = "TOTAL"
        prTable.Cells(0, 4).Text = "BALANCE"
        prTable.Cells(0, 5).Text = "RUNNING TOTAL"
        prTable.Rows(0).Style.FontBold = True
        prTable.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        prTable.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        For nCol As Integer = 3 To 5
            prTable.Cols(nCol).Style.TextAlignHorz = AlignHorzEnum.Right
        Next
        prTable.Cells(1, 0).SpanCols = 6
        prTable.Cells(1, 0).Text = lblCustName.Text

        ' INVOICE_CUSTDATE (INVDATE;CUST_ID;INVOICE) gives the invoice-date order.
        TInvoiceTable.ActiveIndex = "INVOICE_CUSTDATE"
        ' Bad-debt invoices are not filtered out here; the loop below decides on them according to
        ' ChkBadDebt.
        TInvoiceTable.SetFilter("STATUS = 'DUE ' AND CUST_ID = " & PrepareStr(cCustId) & " AND VOID = False", True)
        TInvoiceTable.First()
        Do While Not TInvoiceTable.EndOfTable
            ' When the box is unchecked, a bad-debt invoice is skipped entirely and counts in
            ' neither total.
            If ChkBadDebt.Checked OrElse Not GetBooleanData(TInvoiceTable, "BadDebt") Then
                nTotal = Math.Round(nTotal + GetDoubleData(TInvoiceTable, "Total"), 2)
                ' The sum is rounded to cents after each addition, so outstanding amounts of
                ' 100.10 and then 50.25 show running totals of $100.10 and then $150.35.
                nRunTot = Math.Round(nRunTot + GetDoubleData(TInvoiceTable, "OutStand"), 2)
                ' An invoice with no date leaves its date cell blank.
                If Not TInvoiceTable.Get("InvDate").IsNull Then
                    prTable.Cells(nLine, 0).Text = Format(TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
                End If
                prTable.Cells(nLine, 1).Text = GetInt64Data(TInvoiceTable, "Invoice")
                prTable.Cells(nLine, 2).Text = GetStrData(TInvoiceTable, "PONum").ToString.Trim
                prTable.Cells(nLine, 3).Text = Format(GetDoubleData(TInvoiceTable, "Total"), "$###,###,##0.00")
                prTable.Cells(nLine, 4).Text = Format(GetDoubleData(TInvoiceTable, "OutStand"), "$###,###,##0.00")
                prTable.Cells(nLine, 5).Text = Format(nRunTot, "$###,###,##0.00")
                nLine += 1
            End If
            TInvoiceTable.Next()
        Loop
        ' The filter is removed and the table moved to its first record, so the shared table is
        ' not left filtered to this customer.
        TInvoiceTable.ResetFilter()
        TInvoiceTable.First()

        ' The totals row takes the row after the last invoice. When no invoice matches, it is row
        ' 2 and shows $0.00 in both columns.
        prTable.Rows(nLine).Style.FontBold = True
        prTable.Cells(nLine, 0).SpanCols = 3
        prTable.Cells(nLine, 0).Text = " CUSTOMER TOTALS:"
        prTable.Cells(nLine, 3).Text = Format(nTotal, "$###,###,##0.00")
        ' The BALANCE total is the final running total.
        prTable.Cells(nLine, 4).Text = Format(nRunTot, "$###,###,##0.00")

        prTable.CellStyle.FontSize = 9
        prTable.CellStyle.Padding.All = "1mm"
        prTable.Style.Borders.All = New LineDef("1pt", Color.Black)
        prTable.Style.GridLines.All = New LineDef("1pt", Color.Black)
        ' The table is added to the body on every run; btnPreview_Click clears Pdoc afterwards.
        Pdoc.Body.Children.Add(prTable)
    End Sub
End Class
