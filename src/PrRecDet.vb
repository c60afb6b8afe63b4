' Windows form that builds and shows an A/R receipts detail report for a receipt-date range,
' optionally limited to one customer, using a C1 preview document. The Preview and Print buttons
' both validate the two dates, then call PrintRecSum to fill the shared Pdoc with a page header
' and one body table, then call Pdoc.Generate and show it in PreviewNew, then clear Pdoc for the
' next run. PrintRecSum filters SysVar.TReceiptsTable, then walks it in customer or date order,
' adding invoice lines from SysVar.TTransTable and per-payment-type totals from
' SysVar.TPayTypeTable. It resets the receipts filter when it finishes.
Option Explicit On

Imports C1.C1Preview

Public Class PrRecDet

    ''' <summary>
    ''' Opens the customer lookup dialog seeded with the current code. The dialog returns its choice
    ''' through the shared SysVar.iStrData, so that value is set to a single space first and copied
    ''' into the text box only when the dialog closes with OK.
    ''' </summary>
    Private Sub LookCustomer()

        'Find Customer Code Information Look Up
        SysVar.iStrData = " "
        Dim f As New LookCust(txtCust_Code.Text.ToString, "CUSTID")
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then txtCust_Code.Text = SysVar.iStrData.ToString
        f.Dispose()

    End Sub

    ''' <summary>
    ''' Releases the shared preview document when the form closes.
    ''' </summary>
    Private Sub PrRecDet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'Close and Exit
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub PrRecDet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        'Capture Enter Key and Treat it as a Tab.
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            ' Marking the key handled stops the default Enter processing, and sending Tab moves
            ' focus to the next control in tab order.
            e.Handled = True
            System.Windows.Forms.SendKeys.Send("{Tab}")
        End If

    End Sub

    Private Sub PrRecDet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Tool Tip Control and Message Setup
        ToolTip.SetToolTip(btnExit, "Close and Exit Print A/R Receipts Detail")
        ToolTip.SetToolTip(btnPrint, "Print A/R Receipts Detail directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview A/R Receipts Detail")
        ToolTip.SetToolTip(C1DFromDate, "Print From A/R Receipt Date")
        ToolTip.SetToolTip(C1DToDate, "Print To A/R Receipt Date")
        ToolTip.SetToolTip(ChkDate, "Sort List by Post Date / Transaction Date Order")
        ToolTip.SetToolTip(ChkCust, "Sort List by Customer Code Order")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")

        'Initialize Value
        txtCust_Code.Clear()

        ' Customer order is the default sort; the CheckedChanged handlers keep the two boxes
        ' exclusive.
        ChkCust.Checked = True
        ChkDate.Checked = False

        'Initializing Text Box
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date

        'Screen Cursor
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        'Close and Exit
        Me.Close()

    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        'Preview Report
        If C1DToDate.ValueIsDbNull Then
            ' Both dates must be filled before any report work starts; each failed check shows a
            ' message and leaves the buttons enabled.
            MsgBox("Error in To Receipt Date!", MsgBoxStyle.OkOnly, "TO Receipt Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Receipt Date!", MsgBoxStyle.OkOnly, "From Receipt Date Validation")
            Exit Sub
        End If

        Dim _FDate, _TDate As DateTime
        _FDate = CType(C1DFromDate.Value, DateTime)
        _TDate = CType(C1DToDate.Value, DateTime)
        ' Only the date parts are compared, so equal days pass and a From date later than To is
        ' rejected.
        If _FDate.Date > _TDate.Date Then
            MsgBox("Error in Receipt Date Range!", MsgBoxStyle.OkOnly, "Receipt Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        ' The buttons are disabled while the report is built so a second click cannot start
        ' another build on the same Pdoc.
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        PrintRecSum()

        'Preview
        Pdoc.Generate()
        Dim f As New PreviewNew(Pdoc, "Print A/R Receipts Detail List", False)
        f.ShowDialog(Me)
        f.Dispose()

        ' Clearing the document after the preview closes lets the next Preview or Print start from
        ' an empty Pdoc.
        Pdoc.Clear()
        GC.Collect()

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True

        _FDate = Nothing
        _TDate = Nothing

        'Screen Cursor
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Follows the same validate, build, generate and clear steps as Preview, but passes True as
    ''' the third PreviewNew argument and shows the window non-modally.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        'Print Report directly to printer
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Receipt Date!", MsgBoxStyle.OkOnly, "TO Receipt Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Receipt Date!", MsgBoxStyle.OkOnly, "From Receipt Date Validation")
            Exit Sub
        End If

        Dim _FDate, _TDate As DateTime
        _FDate = CType(C1DFromDate.Value, DateTime)
        _TDate = CType(C1DToDate.Value, DateTime)
        If _FDate.Date > _TDate.Date Then
            MsgBox("Error in Receipt Date Range!", MsgBoxStyle.OkOnly, "Receipt Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        'Screen Cursor
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        PrintRecSum()

        'Preview and Allow Printing Header
        Pdoc.Generate()
        Dim f As New PreviewNew(Pdoc, "Print A/R Receipts Detail List", True)
        f.Show(Me)
        f.Dispose()

        Pdoc.Clear()
        GC.Collect()
        Me.Focus()

        'Screen Cursor
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        _FDate = Nothing
        _TDate = Nothing

    End Sub

    Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
        LookCustomer()
    End Sub

    Private Sub txtCust_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown

        If e.KeyCode = System.Windows.Forms.Keys.F5 Then
            e.Handled = True

            LookCustomer()

        End If
    End Sub

    ''' <summary>
    ''' A blank code is accepted and means all customers. A non-blank code must exist in the
    ''' customer table, otherwise the box is cleared and e.Cancel keeps focus in it.
    ''' </summary>
    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating

        'Validate Customer Code
        Dim _msg As String
        _msg = txtCust_Code.Text.ToString.ToUpper.Trim
        lblCustName.ResetText()

        If _msg.ToString.Length <= 0 Then
            _msg = Nothing
            Exit Sub
        End If

        ' Codes shorter than 20 characters go through FillInSpace with 20 before the lookup, the
        ' same treatment PrintRecSum gives the code for its filter.
        If _msg.ToString.Length < 20 Then _msg = FillInSpace(_msg.ToString, 20)

        'Check Customer Code if on File
        If TCustomerTable.Find("CUST_ID:" & PrepareStr(_msg.ToString), "CUSTOMER_CUSTID", False, False) = True Then

            'Got it, set the Data into the text boxes
            lblCustName.Text = GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
        Else

            'Display Error Message Customer Code NOT on File!
            MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
            txtCust_Code.Clear()
            e.Cancel = True
        End If

        _msg = Nothing

    End Sub

    ''' <summary>
    ''' Builds the report into Pdoc. Row 0 of the body table holds the headings. Each receipt then
    ''' takes one row, plus one row for non-blank notes, plus one row per matching invoice. Grand
    ''' and per-payment-type totals follow.
    ''' </summary>
    Private Sub PrintRecSum()

        'Print A/R Receipts List
        'AR Receipts Table "RECEIPTS"

        Dim i As Integer = 0
        ' The number of payment types sizes the arrays; slot 0 is unused and entries run from 1 to
        ' rowscount.
        Dim rowscount As Long
        Dim iCust As String = ""
        Dim iCustomer As String = ""
        Dim p As Long = 0
        Dim pTotal As Double = 0
        Dim PType() As String
        Dim PTTotal() As Double

        iCust = txtCust_Code.Text.ToString.Trim
        If iCust.ToString.Length > 0 Then
            If iCust.ToString.Length < 20 Then iCust = FillInSpace(iCust.ToString, 20)

        End If

        'Count Payment Types
        TPayTypeTable.ActiveIndex = "PAYTYPE_PAYTYPE"
        rowscount = SysVar.TPayTypeTable.RowCount
        ' With no payment types, rowscount becomes 1 so slot 1 exists. It holds an empty name, and
        ' the breakdown then prints one blank line with $0.00.
        If rowscount = 0 Then rowscount = 1
        ReDim PType(rowscount)
        ReDim PTTotal(rowscount)
        PType(1) = ""

        p = 1
        SysVar.TPayTypeTable.First()
        ' Payment type names are read in PAYTYPE_PAYTYPE index order, so the breakdown lists them
        ' in that order.
        Do While SysVar.TPayTypeTable.EndOfTable = False
            PType(p) = GetStrData(SysVar.TPayTypeTable, "PayType").ToString.TrimEnd
            p = p + 1
            SysVar.TPayTypeTable.Next()
        Loop

        'Initialize Payment Breakdown
        p = 1
        Do While p <= rowscount
            PTTotal(p) = 0
            p = p + 1
        Loop

        'C1PrintDocument
        Dim Rtable1 As New C1.C1Preview.RenderTable(Pdoc)
        ' Rtable1 becomes the page header, repeated on every page, and Rtable is the body table of
        ' receipts and totals.
        Dim Rtable As New C1.C1Preview.RenderTable(Pdoc)
        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"

        Pdoc.Style.FontName = "Times New Roman"
        SysVar.TSysValueTable.First()

        Pdoc.PageLayout.PageHeader = Rtable1

        Rtable1.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Manual
        Rtable1.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Manual
        Rtable1.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Manual

        Rtable1.Style.Spacing.Bottom = "2mm"
        Rtable1.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        Rtable1.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        Rtable1.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        ' The header has three rows. Row 0 is the company name across all three columns, row 1 is
        ' the print date, title and page counter, and row 2 is the date range.
        Rtable1.Cells(0, 0).SpanCols = 3
        Rtable1.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        Rtable1.Cells(0, 0).Text = GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        Rtable1.Cells(0, 0).Style.FontSize = 12
        Rtable1.Cells(0, 0).Style.FontBold = True
        Rtable1.Cells(0, 0).Style.FontUnderline = True

        Rtable1.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        Rtable1.Cells(1, 0).Style.FontSize = 10
        Rtable1.Cells(1, 0).Style.FontBold = True

        Rtable1.Cells(1, 1).Text = "A/R Receipts"
        Rtable1.Cells(1, 1).Style.FontSize = 10
        Rtable1.Cells(1, 1).Style.FontBold = True

        ' [PageNo] and [PageCount] are C1 tags that are filled in per page when the document is
        ' generated.
        Rtable1.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        Rtable1.Cells(1, 2).Style.FontSize = 10
        Rtable1.Cells(1, 2).Style.FontBold = True

        Rtable1.Cells(2, 0).SpanCols = 3
        Rtable1.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        Rtable1.Cells(2, 0).Text = "From Receipt Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        Rtable1.Cells(2, 0).Style.FontSize = 10
        Rtable1.Cells(2, 0).Style.FontBold = True

        'Dynamically Add a RenderTable to the Document.Body
        i = 0

        ' Row group starting at row 0 with one row is marked as a page header, so the column
        ' headings repeat on each page.
        Rtable.RowGroups(0, 1).PageHeader = True

        'Header
        Rtable.Cells(0, 0).Text = "Customer Code"
        Rtable.Cells(0, 1).Text = "Customer Name"
        Rtable.Cells(0, 2).Text = "Rec. Date"
        Rtable.Cells(0, 3).Text = "Payment Type"
        Rtable.Cells(0, 4).Text = "Cheq. Date"
        Rtable.Cells(0, 5).Text = "Cheque #"
        Rtable.Cells(0, 6).Text = "Amount"

        Rtable.Rows(0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Bold)
        Rtable.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        Rtable.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        Rtable.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        Rtable.Cols(0).Width = 1.5
        Rtable.Cols(1).Width = 3.1
        Rtable.Cols(2).Width = 0.9
        Rtable.Cols(3).Width = 1.6
        Rtable.Cols(4).Width = 0.9
        Rtable.Cols(5).Width = 1.5
        Rtable.Cols(6).Width = 1.1
        Rtable.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Right

        'Loop thru Transactions and get the Grand Total
        i = 1

        Dim k As Integer = 0
        Dim TransNo As Long = 0
        Dim CustName As String = ""
        pTotal = 0

        lblMsg.Visible = True
        lblMsg.Text = "Processing A/R Receipts List..."
        lblMsg.Refresh()

        'Get Data Date Period 
        Dim ToDate, fFromDate As DateTime
        ToDate = CType(C1DToDate.Value, Date)
        fFromDate = CType(C1DFromDate.Value, Date)

        SysVar.TReceiptsTable.ActiveIndex = "RECEIPTS_CUSTPAY"
        ' The customer condition is added only when a code was entered. The date bounds go through
        ' separate From and To formatting helpers.
        If iCust.ToString.TrimEnd.Length > 0 Then

            SysVar.TReceiptsTable.SetFilter("(TRANSDATE >= '" & RetDBFromDateFormatTime(fFromDate.Date) & "' AND TRANSDATE <= '" & RetDBDateFormatTime(ToDate.Date) & "') AND CUST_ID = " & PrepareStr(iCust.ToString), True)

        Else
            SysVar.TReceiptsTable.SetFilter("TRANSDATE >= '" & RetDBFromDateFormatTime(fFromDate.Date) & "' AND TRANSDATE <= '" & RetDBDateFormatTime(ToDate.Date) & "'", True)

        End If

        ' The index chosen here after filtering sets the walk order: RECEIPTS_CUSTPAY for customer
        ' order, RECEIPTS_TRANSDATE for date order.
        If ChkCust.Checked = True Then
            SysVar.TReceiptsTable.ActiveIndex = "RECEIPTS_CUSTPAY"
        Else
            SysVar.TReceiptsTable.ActiveIndex = "RECEIPTS_TRANSDATE"

        End If

        SysVar.TReceiptsTable.First()
        Do While SysVar.TReceiptsTable.EndOfTable = False     'if end of file

            iCustomer = GetStrData(SysVar.TReceiptsTable, "Cust_Id").ToString
            TransNo = GetInt64Data(SysVar.TReceiptsTable, "TransNo")
            ' Receipts with a blank customer id use the name stored on the receipt itself instead
            ' of a customer table lookup.
            If iCustomer.ToString.Trim.Length > 0 Then
                CustName = GetCustomerName(iCustomer.ToString)
            Else
                CustName = GetStrData(SysVar.TReceiptsTable, "CustName").ToString.Trim
            End If

            lblMsg.Text = "Processing A/R Receipts List for: " & CustName.ToString
            lblMsg.Refresh()

            Rtable.Cells(i, 0).Text = GetStrData(SysVar.TReceiptsTable, "Cust_Id").ToString.Trim       'Account No.
            Rtable.Cells(i, 1).Text = CustName.ToString.Trim        'Customer Name
            If SysVar.TReceiptsTable.Get("TransDate").IsNull = True Then
                Rtable.Cells(i, 2).Text = " "
            Else
                ' A null date prints a single space so the cell still holds text.
                Rtable.Cells(i, 2).Text = Format(SysVar.TReceiptsTable.Get("TransDate").Value, "MMM dd, yyyy") 'Post Date
            End If

            Rtable.Cells(i, 3).Text = GetStrData(SysVar.TReceiptsTable, "PayType").ToString.Trim       'Payment Type
            If SysVar.TReceiptsTable.Get("CheqDate").IsNull = True Then
                Rtable.Cells(i, 4).Text = " "
            Else
                Rtable.Cells(i, 4).Text = Format(SysVar.TReceiptsTable.Get("CheqDate").Value, "MMM dd, yyyy")       'Cheque Date
            End If

            Rtable.Cells(i, 5).Text = GetStrData(SysVar.TReceiptsTable, "CheqNo").ToString.Trim          'Cheque #
            ' Amounts use the pattern $###,###,##0.00, so 1234.5 prints as $1,234.50 and 0 prints
            ' as $0.00.
            Rtable.Cells(i, 6).Text = Format(GetDoubleData(SysVar.TReceiptsTable, "Amount"), "$###,###,##0.00")        'Amount
            ' Notes take their own row, spanning columns 2 through 6, directly under the receipt
            ' line.
            If GetStrData(SysVar.TReceiptsTable, "Notes").ToString.Trim.Length > 0 Then
                i = i + 1
                Rtable.Cells(i, 2).SpanCols = 5
                Rtable.Cells(i, 2).Text = GetStrData(SysVar.TReceiptsTable, "Notes").ToString.Trim       'Remarks
                Rtable.Rows(i).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Regular)
            End If

            pTotal = pTotal + GetDoubleData(SysVar.TReceiptsTable, "Amount")
            ' The running total is rounded to 2 places after each add, so fractional-cent drift
            ' does not build up over many receipts.
            pTotal = Math.Round(pTotal, 2)

            'Loop thru and total in Payment Type Array.
            k = 1
            ' The amount is added to the first type whose trimmed name matches the receipt's
            ' PayType. A receipt whose type matches none is in the grand total but not in the
            ' breakdown, so the two TOTAL RECEIPT lines can differ.
            Do While k <= rowscount
                If PType(k).ToString.Trim = GetStrData(SysVar.TReceiptsTable, "PayType").ToString.Trim Then
                    PTTotal(k) = PTTotal(k) + GetDoubleData(SysVar.TReceiptsTable, "Amount")
                    PTTotal(k) = Math.Round(PTTotal(k), 2)
                    Exit Do
                End If
                k = k + 1
            Loop

            ' i now points at the row after the receipt (and its notes), where any invoice lines
            ' begin.
            i = i + 1  'Increment control variable
            'Display Invoice.
            SysVar.TTransTable.ActiveIndex = "TRANS_TRANSNO"
            ' Find positions TTransTable on the first record for this TransNo. The loop then takes
            ' consecutive records while TransNo still matches, writing the invoice number and paid
            ' total in columns 5 and 6. For example, two invoices add two rows.
            If SysVar.TTransTable.Find("TRANSNO:" & TransNo, "TRANS_TRANSNO", False, False) = True Then
                Do While GetInt64Data(SysVar.TTransTable, "TransNo") = TransNo And SysVar.TTransTable.EndOfTable = False
                    Rtable.Cells(i, 5).Text = GetInt64Data(SysVar.TTransTable, "Invoice")      'Inv #
                    Rtable.Cells(i, 6).Text = Format(GetDoubleData(SysVar.TTransTable, "Total"), "$###,###,##0.00")   'Paid Amount
                    Rtable.Rows(i).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Regular)
                    i = i + 1  'Increment control variable
                    SysVar.TTransTable.Next()
                Loop
            End If

            SysVar.TReceiptsTable.Next()

        Loop

        ' The empty row after the last entry is merged across all seven columns as a separator
        ' before the grand total.
        Rtable.Cells(i, 0).SpanCols = 7
        i = i + 1
        Rtable.Cells(i, 0).Text = " TOTAL RECEIPT:"
        Rtable.Cells(i, 6).Text = CStr(Format(pTotal, "$###,###,##0.00"))

        ' Two blank shaded rows separate the grand total from the payment breakdown.
        i = i + 1
        Rtable.Rows(i).Style.BackColor = Color.FromArgb(225, 225, 225)

        i = i + 1
        Rtable.Rows(i).Style.BackColor = Color.FromArgb(225, 225, 225)

        i = i + 1
        Rtable.Cells(i, 0).SpanCols = 7
        Rtable.Cells(i, 0).Text = "PAYMENT BREAKDOWN"
        Rtable.Rows(i).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Bold)

        i = i + 1
        ' pTotal is reused here for the breakdown sum, so the second TOTAL RECEIPT line is the sum
        ' of PTTotal and not the receipt grand total.
        pTotal = 0

        k = 1
        'Loop thru Totals Payment Type Breakdown
        Do While k <= rowscount
            ' Each breakdown row merges columns 0 to 2 and 4 to 5, leaving the type name in column
            ' 3 and its total in column 6.
            Rtable.Cells(i, 0).SpanCols = 3
            Rtable.Cells(i, 3).Text = PType(k).ToString.Trim  'Payment Type
            Rtable.Cells(i, 4).SpanCols = 2
            Rtable.Cells(i, 6).Text = CStr(Format(PTTotal(k), "$###,###,##0.00")) 'Payment Total
            Rtable.Rows(i).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Bold)
            i = i + 1
            pTotal = pTotal + PTTotal(k)
            pTotal = Math.Round(pTotal, 2)
            k = k + 1
        Loop

        Rtable.Cells(i, 0).SpanCols = 7
        i = i + 1
        Rtable.Cells(i, 3).Text = " TOTAL RECEIPT:"  'Total Payment Amount
        Rtable.Cells(i, 6).Text = CStr(Format(pTotal, "$###,###,##0.00"))
        Rtable.Rows(i).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Bold)

        i = i + 1

        ' Padding, font size and 1pt black borders and grid lines apply to every cell of the body
        ' table, set once after all rows exist.
        Rtable.CellStyle.FontSize = 9
        Rtable.CellStyle.Padding.All = "1mm"
        Rtable.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        Rtable.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        Rtable.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        Rtable.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)

        'Add Table to the Document.Body
        Pdoc.Body.Children.Add(Rtable)

        'Release Memory
        Rtable = Nothing
        Rtable1 = Nothing
        i = 0
        rowscount = 0
        iCust = Nothing
        iCustomer = Nothing
        p = 0
        pTotal = 0
        PType = Nothing
        PTTotal = Nothing
        ToDate = #12:00:00 AM#
        fFromDate = #12:00:00 AM#
        k = 0
        TransNo = 0
        CustName = Nothing
        lblMsg.Visible = False

        ' The filter is removed and the cursor moved to the first record so later use of the
        ' shared receipts table sees every row.
        SysVar.TReceiptsTable.ResetFilter()
        SysVar.TReceiptsTable.First()
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Setting the other box raises its handler, which sets this box back to the value it already
    ''' has. CheckedChanged fires only on a real change, so the exchange stops there and exactly one
    ''' box stays checked.
    ''' </summary>
    Private Sub ChkCust_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkCust.CheckedChanged
        If ChkCust.Checked = True Then
            ChkDate.Checked = False
        Else
            ChkDate.Checked = True
        End If
    End Sub

    Private Sub ChkDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkDate.CheckedChanged
        If ChkDate.Checked = True Then
            ChkCust.Checked = False
        Else
            ChkCust.Checked = True
        End If
    End Sub

End Class
