Imports C1.C1Preview

Public Class PrBadDebt

    Private Sub PrBadDebt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Bad Debt Invoice List")
        ToolTip.SetToolTip(btnPrint, "Print Bad Debt Invoice List directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Bad Debt Invoice List")
        ToolTip.SetToolTip(C1DFromDate, "Print From Date Invoice marked as Bad Debt")
        ToolTip.SetToolTip(C1DToDate, "Print To Date Invoice marked as Bad Debt")
        ToolTip.SetToolTip(ChkPaid, "Check - to list the Bad Debt Invoices recovered (paid) in the date range")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File. Blank for all customers")
        txtCust_Code.CharacterCasing = CharacterCasing.Upper
        ' The default range covers the last 30 days up to today.
        C1DFromDate.Value = Now.Date.AddDays(-30)
        C1DToDate.Value = Now.Date
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub PrBadDebt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pdoc is disposed only on close; Report clears it after each run so it can be reused.
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub PrBadDebt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub LookCustomer()
        Call New LookCust(txtCust_Code.Text, "CUSTID").Pick(txtCust_Code)
    End Sub

    Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
        LookCustomer()
    End Sub

    Private Sub txtCust_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Builds the list, then shows it in the preview, or sends it to the printer (lPrint).
    ''' </summary>
    Private Sub Report(ByVal lPrint As Boolean)
        ' Either null date fails the check. OrElse skips the comparison then, so CDate never sees
        ' a null value.
        If C1DFromDate.ValueIsDbNull Or C1DToDate.ValueIsDbNull OrElse CDate(C1DFromDate.Value) > CDate(C1DToDate.Value) Then
            MsgBox("Error in Date Range!", MsgBoxStyle.OkOnly, "Date Range Validation")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        ' Both buttons are disabled while the list is built, so a second click cannot start
        ' another run.
        btnPreview.Enabled = False
        btnPrint.Enabled = False
        PrintList()
        ' Generate lays out the pages after PrintList has added the header and body.
        Pdoc.Generate()
        Dim Prv As New PreviewNew(Pdoc, "Print Bad Debt Invoice List", lPrint)
        If lPrint Then Prv.Show(Me) Else Prv.ShowDialog(Me)
        Prv.Dispose()
        ' Clearing after each run keeps the next preview or print from adding to the old body.
        Pdoc.Clear()
        btnPreview.Enabled = True
        btnPrint.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Report(False)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Report(True)
    End Sub

    ''' <summary>
    ''' Lists the invoices marked as bad debt (AsOfBd) in the date range, or with ChkPaid those whose
    ''' bad debt was recovered (BDPaid) in it, with grand totals.
    ''' </summary>
    Private Sub PrintList()
        ' The recovered list filters and sorts on BDPaid; the normal list uses AsOfBd, the date
        ' the invoice was marked as bad debt.
        Dim cDateCol As String = If(ChkPaid.Checked, "BDPaid", "AsOfBd")
        Dim cCust As String = txtCust_Code.Text.Trim.ToUpper
        ' Three running totals, in the same order as aCol.
        Dim nTot(2) As Double
        Dim aCol() As String = {"Total", "Amt_Paid", "OutStand"}

        Pdoc.PageLayout.PageSettings.Landscape = False
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        ' The company name for the page header comes from the first SysValue row.
        SysVar.TSysValueTable.First()
        Dim rH As New RenderTable(Pdoc)
        Pdoc.PageLayout.PageHeader = rH
        rH.Style.Spacing.Bottom = "2mm"
        rH.Cells(0, 0).SpanCols = 3
        rH.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        rH.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        rH.Cells(0, 0).Style.FontBold = True
        rH.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        rH.Cells(1, 1).Text = If(ChkPaid.Checked, "BAD DEBT INVOICES RECOVERED", "BAD DEBT INVOICE LIST")
        rH.Cells(1, 1).Style.TextAlignHorz = AlignHorzEnum.Center
        rH.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        rH.Cells(1, 2).Style.TextAlignHorz = AlignHorzEnum.Right
        rH.Cells(2, 0).SpanCols = 3
        rH.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        rH.Cells(2, 0).Text = "From: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")

        Dim rt As New RenderTable(Pdoc)
        ' Marks the heading row as a page header, so it repeats on every page.
        rt.RowGroups(0, 1).PageHeader = True
        Dim aHead() As String = {"CUSTOMER", "INVOICE", "INV. DATE", "BAD DEBT", "RECOVERED", "TOTAL", "PAID", "OUTSTANDING"}
        For i As Integer = 0 To 7
            rt.Cells(0, i).Text = aHead(i)
            rt.Cols(i).Width = If(i = 0, 1.4, 0.85)
            ' Columns 5 to 7 hold money and are right-aligned.
            If i > 4 Then rt.Cols(i).Style.TextAlignHorz = AlignHorzEnum.Right
        Next
        rt.Rows(0).Style.FontBold = True
        rt.Rows(0).Style.BackColor = Drawing.Color.FromArgb(225, 225, 225)

        ' The date test uses the same column as the chosen index. Void invoices are left out.
        Dim cFltr As String = "BadDebt = True AND (" & cDateCol & " >= '" & SysFunc.RetDBFromDateFormatTime(CDate(C1DFromDate.Value).Date) &
            "' AND " & cDateCol & " <= '" & SysFunc.RetDBDateFormatTime(CDate(C1DToDate.Value).Date) & "') AND VOID = False"
        ' The code is padded to 20 before quoting, as txtVendor is in Payable; a blank box lists
        ' all customers.
        If cCust.Length > 0 Then cFltr &= " AND CUST_ID = " & SysFunc.PrepareStr(SysFunc.FillInSpace(cCust, 20))
        Dim T = SysVar.TInvoiceTable
        T.SetFilter(cFltr, True)
        ' The index matches the filtered date column, so rows come out in that date order.
        T.ActiveIndex = If(ChkPaid.Checked, "INVOICE_PAIDBD", "INVOICE_FROMBD")
        T.First()
        ' Data starts at row 1 because row 0 holds the headings.
        Dim nLine As Integer = 1
        Do While Not T.EndOfTable
            rt.Cells(nLine, 0).Text = DBFOpen.GetStrData(T, "Cust_Id").Trim
            rt.Cells(nLine, 1).Text = DBFOpen.GetInt64Data(T, "Invoice").ToString
            rt.Cells(nLine, 2).Text = Format(T.Get("InvDate").Value, "MMM dd, yyyy")
            rt.Cells(nLine, 3).Text = Format(T.Get("AsOfBd").Value, "MMM dd, yyyy")
            rt.Cells(nLine, 4).Text = Format(T.Get("BDPaid").Value, "MMM dd, yyyy")
            For i As Integer = 0 To 2
                ' Running totals are rounded at each row. Example: 10.10 plus 20.25 gives 30.35.
                nTot(i) = Math.Round(nTot(i) + DBFOpen.GetDoubleData(T, aCol(i)), 2)
                rt.Cells(nLine, i + 5).Text = Format(DBFOpen.GetDoubleData(T, aCol(i)), "$###,###,##0.00")
            Next
            nLine += 1
            T.Next()
        Loop
        ' The invoice table is shared (OnePay also searches it), so the filter is removed once the
        ' rows are read.
        T.ResetFilter()

        ' The totals row follows the last data row; with no matches it lands on row 1 and shows
        ' $0.00.
        rt.Cells(nLine, 0).SpanCols = 5
        rt.Cells(nLine, 0).Text = " GRAND TOTALS:"
        For i As Integer = 0 To 2
            rt.Cells(nLine, i + 5).Text = Format(nTot(i), "$###,###,##0.00")
        Next
        rt.Rows(nLine).Style.FontBold = True
        rt.CellStyle.FontSize = 9
        rt.CellStyle.Padding.All = "1mm"
        rt.Style.GridLines.All = New LineDef("1pt", Color.Black)
        Pdoc.Body.Children.Add(rt)
    End Sub

End Class
