' Builds a report of open invoices within a date range and sends it to PreviewNew for preview or
' printing. The report can be limited to one customer and can include bad-debt invoices. The
' Preview and Print buttons check the two date pickers, then call PrintInvList, which filters the
' shared SysVar.TInvoiceTable, walks it grouped by Cust_Id and fills a C1 RenderTable in Pdoc with
' customer headings, invoice rows, customer totals and grand totals. The caller generates Pdoc,
' shows it, then clears it. The customer code box opens a lookup form on F5 or double-click and is
' checked against SysVar.TCustomerTable when it loses focus.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports C1.C1Preview

Public Class PrInvOpen

    ''' <summary>
    ''' Opens the customer lookup seeded with the current code. The lookup form returns its choice
    ''' through the shared SysVar.iStrData, so that value is reset to a space first and copied into
    ''' the box only when the dialog returns OK.
    ''' </summary>
    Private Sub LookCustomer()

        SysVar.iStrData = " "
        Dim LookForm As New LookCust(txtCust_Code.Text.ToString(), "CUSTID")

        If LookForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtCust_Code.Text = SysVar.iStrData.ToString
        End If

        LookForm.Dispose()

    End Sub

    ''' <summary>
    ''' Releases the report document held by the form once the form closes.
    ''' </summary>
    Private Sub PrInvOpen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Enter is handled and turned into a Tab keystroke, so pressing Enter moves focus to the next
    ''' control instead of acting as a default button.
    ''' </summary>
    Private Sub PrInvOpen_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If

    End Sub

    ''' <summary>
    ''' Fills the tooltips and starts with no customer filter and a default range from 30 days
    ''' before today up to today.
    ''' </summary>
    Private Sub PrInvOpen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Invoice List (Open)")
        ToolTip.SetToolTip(btnPrint, "Print Open Invoice List directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Open Invoice List")
        ToolTip.SetToolTip(C1DFromDate, "Print From Invoice Date")
        ToolTip.SetToolTip(C1DToDate, "Print To Invoice Date")
        ToolTip.SetToolTip(ChkBadDebt, "Include Invoices Marked as Bad Debt")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")
        txtCust_Code.Clear()
        C1DFromDate.Value = VB.DateAdd(Microsoft.VisualBasic.DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks the dates, builds the report and shows it modally. The buttons stay disabled until
    ''' the preview window closes, so the report cannot be rebuilt while it is still on screen.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        Dim cFromDate As Date
        Dim cToDate As Date

        ' The To date is checked before the From date, so when both are empty only the To date
        ' message appears.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If

        cFromDate = CDate(C1DFromDate.Value)
        cToDate = CDate(C1DToDate.Value)

        ' Only the date parts are compared. A From date equal to the To date is allowed and gives
        ' a one-day report.
        If cFromDate.Date > cToDate.Date Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        ' PrintInvList only adds content to Pdoc. Generate must run after it so that the pages
        ' exist before PreviewNew receives the document.
        PrintInvList()
        Pdoc.Generate()

        Dim cParent As New PreviewNew(Pdoc, "Print Invoice List (OPEN)", False)
        cParent.ShowDialog(Me)
        cParent.Dispose()

        ' Clearing the document after the viewer closes means the next Preview or Print starts
        ' from an empty body instead of adding a second table.
        Pdoc.Clear()
        GC.Collect()

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        Cursor.Current = Cursors.Default

        cFromDate = Nothing
        cToDate = Nothing

    End Sub

    ''' <summary>
    ''' Same checks and build as Preview. It passes True to PreviewNew and opens it with the
    ''' non-modal Show, then disposes it and clears Pdoc straight away.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim cFromDate As Date
        Dim cToDate As Date

        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If

        cFromDate = CDate(C1DFromDate.Value)
        cToDate = CDate(C1DToDate.Value)

        If cFromDate.Date > cToDate.Date Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        Cursor.Current = Cursors.WaitCursor

        PrintInvList()
        Pdoc.Generate()
        Dim cParent As New PreviewNew(Pdoc, "Print Invoice List (OPEN)", True)
        cParent.Show(Me)
        cParent.Dispose()
        Pdoc.Clear()
        GC.Collect()

        Me.Focus()

        Cursor.Current = Cursors.Default
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True

        cFromDate = Nothing
        cToDate = Nothing

    End Sub

    Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
        LookCustomer()
    End Sub

    Private Sub txtCust_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown
        If e.KeyCode = keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If
    End Sub

    ''' <summary>
    ''' An empty code is accepted and means all customers. A code not found in the customer table is
    ''' rejected: the box is cleared and Cancel keeps focus in it.
    ''' </summary>
    Private Sub txtCust_Code_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating

        Dim cCustCode As String

        cCustCode = txtCust_Code.Text.ToString.ToUpper.Trim
        lblCustName.ResetText()
        If cCustCode.ToString.Length > 0 Then
            ' Codes shorter than 20 characters go through SysFunc.FillInSpace with a width of 20
            ' before the CUSTOMER_CUSTID lookup. PrintInvList does the same before it builds its
            ' filter.
            If cCustCode.ToString.Length < 20 Then cCustCode = SysFunc.FillInSpace(cCustCode.ToString, 20)
            If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(cCustCode.ToString), "CUSTOMER_CUSTID", False, False) = True Then
                lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Clear()
                eventArgs.Cancel = True
            End If
        End If

        cCustCode = Nothing

    End Sub

    ''' <summary>
    ''' Fills Pdoc with a page header and one table. Row 0 of the table holds column headings and
    ''' repeats on each page. Invoices come one customer group at a time, and the table ends with a
    ''' grand total row.
    ''' </summary>
    Private Sub PrintInvList()

        Dim nLine As Integer = 0
        Dim cCoy As String = ""
        Dim cCustCode As String = ""
        Dim cLastCust As String = ""
        Dim nTotCust(8) As Double
        Dim nGrandTotal(8) As Double

        cCustCode = txtCust_Code.Text.ToString.Trim
        ' Trim is done without ToUpper here, unlike in Validating. The padded code is used in the
        ' CUST_ID part of the filter.
        If cCustCode.ToString.Length > 0 And cCustCode.ToString.Length < 20 Then cCustCode = SysFunc.FillInSpace(cCustCode.ToString, 20)

        Dim rH As RenderTable = New RenderTable(Pdoc)
        Dim rt As New RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.Landscape = False
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        ' Moves to the first system-value record, so the Company name read for the header comes
        ' from that record.
        SysVar.TSysValueTable.First()

        ' The three-column header table becomes the page header. Row 0 spans all columns for the
        ' company name, row 1 holds date, title and page number, and row 2 spans all columns for
        ' the date range.
        Pdoc.PageLayout.PageHeader = rH
        rH.Cols(0).SizingMode = CType(2, TableSizingModeEnum)
        rH.Cols(1).SizingMode = CType(2, TableSizingModeEnum)
        rH.Cols(2).SizingMode = CType(2, TableSizingModeEnum)
        rH.Style.Spacing.Bottom = "2mm"
        rH.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        rH.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        rH.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        rH.Cells(0, 0).SpanCols = 3
        rH.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        rH.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        rH.Cells(0, 0).Style.FontSize = 12
        rH.Cells(0, 0).Style.FontBold = True
        rH.Cells(0, 0).Style.FontUnderline = True
        rH.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        rH.Cells(1, 0).Style.FontSize = 10
        rH.Cells(1, 0).Style.FontBold = True
        rH.Cells(1, 1).Text = "INVOICE LIST (OPEN)"
        rH.Cells(1, 1).Style.FontSize = 10
        rH.Cells(1, 1).Style.FontBold = True
        ' [PageNo] and [PageCount] are C1 preview tags that are filled in for each page when the
        ' document is generated.
        rH.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        rH.Cells(1, 2).Style.FontSize = 10
        rH.Cells(1, 2).Style.FontBold = True
        rH.Cells(2, 0).SpanCols = 3
        rH.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        rH.Cells(2, 0).Text = "From Invoice Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        rH.Cells(2, 0).Style.FontSize = 10
        rH.Cells(2, 0).Style.FontBold = True

        nLine = 0

        ' Marks row 0 as a repeating page header, so the column titles print at the top of each
        ' page the table runs onto.
        rt.RowGroups(0, 1).PageHeader = True
        rt.Cells(0, 0).Text = "INV. DATE"
        rt.Cells(0, 1).Text = "INVOICE"
        rt.Cells(0, 2).Text = "SUB-TOTAL"
        ' The tax column heading comes from SysFunc.GetTaxText for the range's To date, parsed
        ' from the picker's text.
        rt.Cells(0, 3).Text = SysFunc.GetTaxText("GST", CDate(Me.C1DToDate.Text).Date).ToString.Trim
        rt.Cells(0, 4).Text = SysVar.iPstText.ToString.Trim
        rt.Cells(0, 5).Text = SysVar.iOtherTax1Text.ToString.Trim
        rt.Cells(0, 6).Text = "SHIPPING"
        rt.Cells(0, 7).Text = "TOTAL"

        rt.Cols(0).Width = 1.0
        rt.Cols(1).Width = 0.8
        rt.Cols(2).Width = 1.0
        rt.Cols(3).Width = 1.0
        rt.Cols(4).Width = 1.0
        rt.Cols(5).Width = 1.0
        rt.Cols(6).Width = 1.0
        rt.Cols(7).Width = 1.0

        rt.Rows(0).Style.Font = New Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        rt.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        rt.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        rt.Rows(0).Style.BackColor = Drawing.Color.FromArgb(225, 225, 225)

        rt.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        rt.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
        rt.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
        rt.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right
        rt.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Right
        rt.Cols(7).Style.TextAlignHorz = AlignHorzEnum.Right

        ' Detail rows start at 1 because row 0 is the column heading row. nLine always points at
        ' the next free table row.
        nLine = 1

        Dim dDateTo As Date
        Dim dDateFrom As Date
        Dim cSaveInv As Long = 0
        Dim nFInvoice As Long = 1
        Dim Cust_Total As Boolean

        For nFInvoice = 1 To 6
            nGrandTotal(nFInvoice) = 0
        Next

        lblMsg.Visible = True
        lblMsg.Text = "Processing Invoice List..."
        lblMsg.Refresh()

        dDateTo = C1DToDate.Value
        dDateFrom = C1DFromDate.Value

        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_CUSTINV"
        Dim cFltr As String
        ' The filter keeps invoices whose INVDATE falls in the inclusive range and, when a code is
        ' entered, only that CUST_ID. Lines below add the OPEN, not-void and bad-debt conditions.
        If cCustCode.ToString.Trim.Length > 0 Then
            cFltr = "(INVDATE >= '" & SysFunc.RetDBFromDateFormatTime(dDateFrom.Date) & "' AND INVDATE <= '" & SysFunc.RetDBDateFormatTime(dDateTo.Date) & "') AND CUST_ID = " & SysFunc.PrepareStr(cCustCode.ToString)
        Else
            cFltr = "INVDATE >= '" & SysFunc.RetDBFromDateFormatTime(dDateFrom.Date) & "' AND INVDATE <= '" & SysFunc.RetDBDateFormatTime(dDateTo.Date) & "'"
        End If
        cFltr = cFltr.ToString & " AND INVSTAT = 'OPEN' AND VOID = False"
        ' Bad-debt invoices are left out unless the box is ticked.
        If ChkBadDebt.Checked = False Then
            cFltr = cFltr.ToString & " AND BADDEBT = False"
        End If
        ' The filter is set on the shared table object and stays in force until ResetFilter at the
        ' end of this method.
        SysVar.TInvoiceTable.SetFilter(cFltr.ToString, True)
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_CUSTINV"
        SysVar.TInvoiceTable.First()
        ' Each pass of this loop handles one customer group. The inner loop runs while Cust_Id
        ' matches the first record of the group, so the grouping relies on the INVOICE_CUSTINV
        ' index keeping one customer's invoices next to each other.
        While SysVar.TInvoiceTable.EndOfTable = False

            For nFInvoice = 1 To 8
                nTotCust(nFInvoice) = 0
            Next

            Cust_Total = False
            cLastCust = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString
            Do While DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString = cLastCust.ToString And SysVar.TInvoiceTable.EndOfTable = False

                cSaveInv = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")

                ' Cust_Total is false only on the first invoice of the group. That writes a single
                ' grey heading row spanning all 8 columns, with company name and code, or an empty
                ' heading if the customer is not on file.
                If Cust_Total = False Then

                    Cust_Total = True
                    lblMsg.Text = "Processing Customer: " & cLastCust.ToString.Trim
                    lblMsg.Refresh()
                    rt.Cells(nLine, 0).Style.Font = New Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                    rt.Rows(nLine).Style.BackColor = Drawing.Color.FromArgb(225, 225, 225)
                    rt.Cells(nLine, 0).SpanCols = 8
                    cCoy = ""

                    If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(cLastCust.ToString), "CUSTOMER_CUSTID", False, False) = True Then
                        cCoy = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim & "  " & cLastCust.ToString.Trim
                    End If

                    rt.Cells(nLine, 0).Text = cCoy.ToString
                    nLine = nLine + 1

                End If

                If SysVar.TInvoiceTable.Get("InvDate").IsNull Then
                    rt.Cells(nLine, 0).Text = " "
                Else
                    rt.Cells(nLine, 0).Text = Format(SysVar.TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
                End If
                rt.Cells(nLine, 1).Text = CStr(cSaveInv)
                rt.Cells(nLine, 2).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "SubTot"), "$###,###,##0.00")
                rt.Cells(nLine, 3).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Gst"), "$###,###,##0.00")
                rt.Cells(nLine, 4).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Pst"), "$###,###,##0.00")
                rt.Cells(nLine, 5).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax1"), "$###,###,##0.00")
                rt.Cells(nLine, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "HandShip"), "$###,###,##0.00")
                rt.Cells(nLine, 7).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total"), "$###,###,##0.00")
                rt.Rows(nLine).Style.Font = New Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                ' Only elements 1 to 6 of nTotCust are summed, in the same order as table columns
                ' 2 to 7. The customer and grand total rows read back only those six.
                nTotCust(1) = nTotCust(1) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "SubTot")
                nTotCust(2) = nTotCust(2) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Gst")
                nTotCust(3) = nTotCust(3) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Pst")
                nTotCust(4) = nTotCust(4) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax1")
                nTotCust(5) = nTotCust(5) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "HandShip")
                nTotCust(6) = nTotCust(6) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total")
                nLine = nLine + 1
                ' Next is called after the row is written, so the inner loop's test sees the
                ' following record's Cust_Id.
                SysVar.TInvoiceTable.Next()

            Loop

            ' Closes a group with an empty spanned row, the totals row, and a grey spacer row.
            ' Example: a group's heading at row 1 with invoices at rows 2 and 3 (Totals 100.00 and
            ' 50.00) puts the empty row at 4 and CUSTOMER TOTALS $150.00 at 5. The grey row is 6,
            ' and the next customer starts at row 7 with 150.00 added to the grand total.
            If Cust_Total Then
                rt.Cells(nLine, 0).SpanCols = 8
                nLine = nLine + 1
                rt.Cells(nLine, 0).SpanCols = 2
                rt.Cells(nLine, 0).Text = " CUSTOMER TOTALS:"
                rt.Cells(nLine, 2).Text = Format(nTotCust(1), "$###,###,##0.00")
                rt.Cells(nLine, 3).Text = Format(nTotCust(2), "$###,###,##0.00")
                rt.Cells(nLine, 4).Text = Format(nTotCust(3), "$###,###,##0.00")
                rt.Cells(nLine, 5).Text = Format(nTotCust(4), "$###,###,##0.00")
                rt.Cells(nLine, 6).Text = Format(nTotCust(5), "$###,###,##0.00")
                rt.Cells(nLine, 7).Text = Format(nTotCust(6), "$###,###,##0.00")
                rt.Rows(nLine).Style.Font = New Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                nLine = nLine + 1
                For nFInvoice = 1 To 8
                    nGrandTotal(nFInvoice) = nGrandTotal(nFInvoice) + nTotCust(nFInvoice)
                Next
                rt.Rows(nLine).Style.BackColor = Drawing.Color.FromArgb(225, 225, 225)
                nLine = nLine + 1
                Cust_Total = False

            End If

            ' With a customer code there is only one group to print, so the outer loop stops after
            ' it.
            If cCustCode.ToString.Trim.Length > 0 Then Exit While

        End While

        ' The grand total row is written even when no invoice matched, showing $0.00 in each
        ' column.
        rt.Cells(nLine, 0).SpanCols = 8
        nLine = nLine + 1
        rt.Cells(nLine, 0).SpanCols = 2
        rt.Cells(nLine, 0).Text = " GRAND TOTALS:"
        rt.Cells(nLine, 2).Text = Format(nGrandTotal(1), "$###,###,##0.00")
        rt.Cells(nLine, 3).Text = Format(nGrandTotal(2), "$###,###,##0.00")
        rt.Cells(nLine, 4).Text = Format(nGrandTotal(3), "$###,###,##0.00")
        rt.Cells(nLine, 5).Text = Format(nGrandTotal(4), "$###,###,##0.00")
        rt.Cells(nLine, 6).Text = Format(nGrandTotal(5), "$###,###,##0.00")
        rt.Cells(nLine, 7).Text = Format(nGrandTotal(6), "$###,###,##0.00")
        rt.Rows(nLine).Style.Font = New Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
        nLine = nLine + 1

        ' Cell font, padding, borders and grid lines are set on the whole table after all rows are
        ' filled. Per-row fonts set above still apply to their rows.
        rt.CellStyle.FontSize = 9
        rt.CellStyle.Padding.All = "1mm"
        rt.Style.Borders.All = New LineDef("1pt", Color.Black)
        rt.Style.GridLines.All = New LineDef("1pt", Color.Black)
        rt.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        rt.Style.GridLines.Vert = New LineDef("1pt", Color.Black)

        ' The table is only added to the document body here. The callers run Generate afterwards.
        Pdoc.Body.Children.Add(rt)

        rt = Nothing
        rH = Nothing

        lblMsg.Visible = False
        ' Removing the filter gives the shared invoice table back unfiltered to the rest of the
        ' program. It happens after the loop, because the loop reads through the filter.
        SysVar.TInvoiceTable.ResetFilter()
        dDateTo = Nothing
        dDateFrom = Nothing
        cSaveInv = Nothing
        nFInvoice = Nothing
        Cust_Total = Nothing
        cFltr = Nothing
        nLine = Nothing
        cCoy = Nothing
        cCustCode = Nothing
        cLastCust = Nothing
        nTotCust = Nothing
        nGrandTotal = Nothing

        GC.Collect()

    End Sub

End Class
