''' <summary>
''' Builds a report of closed, non-void invoices in a date range, optionally for one customer,
''' grouped by customer with per-customer and grand totals, and shows it for preview or printing.
''' Both button handlers check the dates, disable the buttons, call PrintInvList to fill the shared
''' Pdoc document, generate it, pass it to PreviewNew and then clear it. PrintInvList filters the
''' shared SysVar.TInvoiceTable, looks up names in SysVar.TCustomerTable, and resets the invoice
''' filter when it is done. A customer code can be typed, or picked with F5 or a double-click
''' through LookCustomer, which gets the choice back through SysVar.iStrData; the Validating handler
''' rejects codes that are not on file.
''' </summary>
Public Class PrInvList

    ''' <summary>
    ''' The lookup dialog returns its choice through the shared SysVar.iStrData, not through the
    ''' dialog object. The value is set to a space before the dialog opens so that an earlier
    ''' lookup's value is not left in it. The text box changes only when the dialog returns OK.
    ''' </summary>
    Private Sub LookCustomer()
        SysVar.iStrData = " "
        Dim LookC As New LookCust(txtCust_Code.Text.ToString, "CUSTID")
        If LookC.ShowDialog = DialogResult.OK Then
            txtCust_Code.Text = SysVar.iStrData.ToString
        End If
        LookC.Dispose()
    End Sub

#Region " Form Control"
    Private Sub PrInvList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pdoc is reused by every preview and print run, so it is released only when the form
        ' closes.
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub PrInvList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is turned into Tab so that Enter moves from field to field. Marking the key
        ' handled keeps Enter from also acting on the focused control.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrInvList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Set Form Tool Tip
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Invoice List (Closed)")
        ToolTip.SetToolTip(btnPrint, "Print Closed Invoice List directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Closed Invoice List")
        ToolTip.SetToolTip(C1DFromDate, "Print From Invoice Date")
        ToolTip.SetToolTip(C1DToDate, "Print To Invoice Date")
        ToolTip.SetToolTip(ChkBadDebt, "Include Invoices Marked as Bad Debt")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")

        'Initialize Form
        Me.txtCust_Code.Clear()
        ' Upper-casing the box matches the ToUpper in the Validating handler, so PrintInvList only
        ' needs to trim the code before padding it.
        Me.txtCust_Code.CharacterCasing = CharacterCasing.Upper
        ' The default range covers the last 30 days up to today. Now.Date has no time part, so
        ' both pickers start at midnight.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' The checks run To date, then From date, then range, and each failure returns before any
        ' report work starts. Neither the dates nor the printer has been touched at that point.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Invoice Date!", vbOKOnly, "TO Invoice Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Invoice Date!", vbOKOnly, "From Invoice Date Validation")
            Exit Sub
        End If

        'Make sure end date > begin date
        Dim tBDate, tEDate As Date
        tBDate = C1DFromDate.Value
        tEDate = C1DToDate.Value
        ' Only the date parts are compared, so equal From and To dates pass and give a one-day
        ' report.
        If tBDate.Date > tEDate.Date Then
            MsgBox("Error in Invoice Date Range!", vbOKOnly, "Invoice Date Range Validation")
            Exit Sub
        End If

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        'turn off other calls
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        PrintInvList()
        ' PrintInvList only adds content to Pdoc, so Generate must follow it before the document
        ' is shown.
        Pdoc.Generate()

        ' The preview path passes False as the third argument and shows the dialog modally. The
        ' print handler passes True.
        Dim PrevDlg As New PreviewNew(Pdoc, "Print Invoice List (Closed)", False)
        PrevDlg.ShowDialog(Me)
        PrevDlg.Dispose()
        ' PrintInvList appends a new table to Pdoc.Body on every call. Without this Clear, the
        ' next run would show the old table followed by the new one.
        Pdoc.Clear()
        GC.Collect()

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        System.Windows.Forms.Cursor.Current = Cursors.Default
        tBDate = Nothing
        tEDate = Nothing
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' These are the same date checks as the preview handler, in the same order, before the
        ' document is built.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Invoice Date!", vbOKOnly, "TO Invoice Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Invoice Date!", vbOKOnly, "From Invoice Date Validation")
            Exit Sub
        End If

        'Make sure end date > begin date
        Dim tBDate, tEDate As Date
        tBDate = C1DFromDate.Value
        tEDate = C1DToDate.Value
        If tBDate.Date > tEDate.Date Then
            MsgBox("Error in Invoice Date Range!", vbOKOnly, "Invoice Date Range Validation")
            Exit Sub
        End If

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        'turn off other calls
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        PrintInvList()
        Pdoc.Generate()

        ' Print differs from preview only in passing True to PreviewNew and opening it with Show
        ' instead of ShowDialog.
        Dim PrevDlg As New PreviewNew(Pdoc, "Print Invoice List (Closed)", True)

        PrevDlg.Show(Me)
        PrevDlg.Dispose()
        Pdoc.Clear()
        GC.Collect()
        ' Focus is returned to this form after the print dialog is opened.
        Me.Focus()
        System.Windows.Forms.Cursor.Current = Cursors.Default

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        tBDate = Nothing
        tEDate = Nothing
    End Sub

    Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
        Call LookCustomer()
    End Sub

    Private Sub txtCust_Code_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            Call LookCustomer()
        End If
    End Sub

    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        Dim tCust_Id As String

        ' The code is trimmed and upper-cased before the lookup. An empty box skips the lookup
        ' entirely and is accepted; PrintInvList then reports on all customers.
        tCust_Id = txtCust_Code.Text.ToString.ToUpper.Trim

        lblCustName.ResetText()
        If tCust_Id.ToString.Length > 0 Then

            ' Codes shorter than 20 characters go through FillInSpace with 20. PrintInvList does
            ' the same to its filter value, so both compare against CUST_ID in the same form.
            If tCust_Id.ToString.Length < 20 Then
                tCust_Id = FillInSpace(tCust_Id.ToString, 20)
            End If

            ' The lookup uses the CUSTOMER_CUSTID index. On a match, the company name is shown
            ' beside the box.
            If SysVar.TCustomerTable.Find("CUST_ID:" & PrepareStr(tCust_Id.ToString), "CUSTOMER_CUSTID", False, False) Then
                lblCustName.Text = GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            Else
                ' For an unknown code, the box is cleared and e.Cancel keeps focus in it. The user
                ' must then enter a valid code or leave the box empty.
                MsgBox("Customer Code NOT on File.", vbCritical, "Customer Code Validation")
                txtCust_Code.Clear()
                e.Cancel = True
            End If
        End If
        tCust_Id = Nothing
    End Sub
#End Region

#Region " Print Form"
    ''' <summary>
    ''' This method fills Pdoc with a page header table and one main table but does not generate it.
    ''' It uses a control break: invoices are walked in customer order, and a change in Cust_Id ends
    ''' one customer group and starts the next.
    ''' </summary>
    Private Sub PrintInvList()
        Dim iLine As Integer = 0

        Dim tCompName As String = ""
        Dim tCust_ID As String = ""
        Dim tOldCustId As String = ""
        ' Only indexes 1 to 7 are used: SubTot, Gst, Pst, OtherTax1, HandShip, Total and OutStand,
        ' in the same order as table columns 2 to 8. Index 0 is not used.
        Dim iTot(7), gTot(7) As Double

        tCust_ID = txtCust_Code.Text.ToString.Trim
        If tCust_ID.ToString.Length > 0 Then
            If tCust_ID.ToString.Length < 20 Then
                tCust_ID = FillInSpace(tCust_ID.ToString, 20)
            End If
        End If

        Dim HeaderTable As New C1.C1Preview.RenderTable(Pdoc)
        Dim MainTable As New C1.C1Preview.RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        ' The company name read for the header comes from the first record of TSysValueTable, so
        ' the table is positioned there first.
        SysVar.TSysValueTable.First()
        ' As the page header, this table is repeated on every page.
        Pdoc.PageLayout.PageHeader = HeaderTable

        'Format Header Table
        HeaderTable.Cols(0).SizingMode = CType(2, C1.C1Preview.TableSizingModeEnum)
        HeaderTable.Cols(1).SizingMode = CType(2, C1.C1Preview.TableSizingModeEnum)
        HeaderTable.Cols(2).SizingMode = CType(2, C1.C1Preview.TableSizingModeEnum)
        HeaderTable.Style.Spacing.Bottom = "2mm"
        HeaderTable.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        HeaderTable.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        HeaderTable.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        HeaderTable.Cells(0, 0).SpanCols = 3
        HeaderTable.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        HeaderTable.Cells(0, 0).Text = GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        HeaderTable.Cells(0, 0).Style.FontSize = 12
        HeaderTable.Cells(0, 0).Style.FontBold = True
        HeaderTable.Cells(0, 0).Style.FontUnderline = True

        HeaderTable.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        HeaderTable.Cells(1, 0).Style.FontSize = 10
        HeaderTable.Cells(1, 0).Style.FontBold = True
        HeaderTable.Cells(1, 1).Text = "INVOICE LIST (CLOSED) BY INVOICE DATE"
        HeaderTable.Cells(1, 1).Style.FontSize = 10
        HeaderTable.Cells(1, 1).Style.FontBold = True
        ' The [PageNo] and [PageCount] tags are filled in by the rendering library on each page.
        HeaderTable.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        HeaderTable.Cells(1, 2).Style.FontSize = 10
        HeaderTable.Cells(1, 2).Style.FontBold = True

        HeaderTable.Cells(2, 0).SpanCols = 3
        HeaderTable.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        HeaderTable.Cells(2, 0).Text = "From Invoice Date: " & Format(Me.C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format((Me.C1DToDate.Value), "MMM dd, yyyy")
        HeaderTable.Cells(2, 0).Style.FontSize = 10
        HeaderTable.Cells(2, 0).Style.FontBold = True

        iLine = 0
        ' Row 0 holds the column captions and is marked as a page header row, so it repeats at the
        ' top of every page.
        MainTable.RowGroups(0, 1).PageHeader = True
        'Set Column Caption for detail display
        MainTable.Cells(0, 0).Text = "INV. DATE"
        MainTable.Cells(0, 1).Text = "INVOICE"
        MainTable.Cells(0, 2).Text = "SUB-TOTAL"
        ' The GST caption comes from GetTaxText using the To date's text. The next two captions
        ' come from iPstText and iOtherTax1Text.
        MainTable.Cells(0, 3).Text = GetTaxText("GST", C1DToDate.Text).ToString.Trim
        MainTable.Cells(0, 4).Text = iPstText.ToString.Trim
        MainTable.Cells(0, 5).Text = iOtherTax1Text.ToString.Trim
        MainTable.Cells(0, 6).Text = "SHIPPING"
        MainTable.Cells(0, 7).Text = "TOTAL"
        MainTable.Cells(0, 8).Text = "BALANCE"
        MainTable.Cols(0).Width = 0.9
        MainTable.Cols(1).Width = 0.8
        MainTable.Cols(2).Width = 1.0
        MainTable.Cols(3).Width = 1.0
        MainTable.Cols(4).Width = 1.0
        MainTable.Cols(5).Width = 1.0
        MainTable.Cols(6).Width = 1.0
        MainTable.Cols(7).Width = 1.0
        MainTable.Cols(8).Width = 1.0

        'Format Column Header
        MainTable.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        MainTable.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        MainTable.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        MainTable.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        'Format Data Rows
        MainTable.Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        MainTable.Cols(4).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        MainTable.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        MainTable.Cols(6).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        MainTable.Cols(7).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        MainTable.Cols(8).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        ' Data rows start at 1, just below the caption row. iLine always points at the next free
        ' row.
        iLine = 1

        Dim bcDate, ecDate As Date
        Dim tInv As Long = 0
        Dim j As Long
        Dim bPrintData As Boolean

        For j = 1 To 7
            gTot(j) = 0
        Next

        lblMsg.Visible = True
        ' The label is refreshed by hand so the message shows while this long loop runs on the UI
        ' thread.
        lblMsg.Text = "Processing Invoice List..."
        lblMsg.Refresh()

        'SET BEGINING DATES
        ecDate = C1DToDate.Value
        bcDate = C1DFromDate.Value
        'Index on Invoice File on Customer and Then Invoice Number
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_CUSTINV"

        Dim tFilterStatement As String
        If tCust_ID.ToString.Trim.Length > 0 Then
            ' With a customer chosen, the date range is narrowed to that padded code. The two ends
            ' of the range use different helpers, RetDBFromDateFormatTime and RetDBDateFormatTime.
            tFilterStatement = "(INVDATE >= '" & RetDBFromDateFormatTime(bcDate.Date) & "' AND INVDATE <= '" & RetDBDateFormatTime(ecDate.Date) & "') AND CUST_ID = " & PrepareStr(tCust_ID.ToString)
        Else
            tFilterStatement = "INVDATE >= '" & RetDBFromDateFormatTime(bcDate.Date) & "' AND INVDATE <= '" & RetDBDateFormatTime(ecDate.Date) & "'"
        End If

        'Select Only CLOSED and NOT VOID invoices
        tFilterStatement = tFilterStatement.ToString & " AND INVSTAT = 'CLOSED' AND VOID = False"
        'Include or Exclude Bad Debt Closed Invoices
        If Not ChkBadDebt.Checked Then
            tFilterStatement = tFilterStatement.ToString & " AND BADDEBT = False"
        End If
        SysVar.TInvoiceTable.SetFilter(tFilterStatement.ToString, True)
        ' The customer-then-invoice index is set again after the filter is applied, before moving
        ' to the first record. The grouping loops depend on each customer's invoices being next to
        ' each other.
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_CUSTINV"
        SysVar.TInvoiceTable.First()

        'Process MASTER LOOP GENERATES HEADING OF LOOP
        Do While Not SysVar.TInvoiceTable.EndOfTable

            ' Each outer pass handles one customer group, so that customer's totals start from
            ' zero.
            For j = 1 To 7
                iTot(j) = 0
            Next

            bPrintData = False
            ' The customer ID of the first record in the group becomes the value the inner loop
            ' compares against.
            tOldCustId = GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString

            'PROCESSOR MINOR LOOP LOOKS FOR DIFFERENCE IN CUSTOMER ID IN TARGET FIELD
            Do While GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString = tOldCustId.ToString And Not SysVar.TInvoiceTable.EndOfTable
                ' The inner loop reads records until Cust_Id changes or the table ends. That
                ' leaves the table on the next customer's first record for the next outer pass.
                tInv = GetInt64Data(SysVar.TInvoiceTable, "Invoice")

                ' On a group's first invoice, a grey heading row spanning all nine columns is
                ' written. It holds the company name followed by the code, or is left blank if the
                ' customer is not found.
                If Not bPrintData Then
                    bPrintData = True
                    lblMsg.Text = "Processing Customer: " & tOldCustId.ToString.Trim
                    lblMsg.Refresh()

                    MainTable.Cells(iLine, 0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                    MainTable.Rows(iLine).Style.BackColor = Color.FromArgb(225, 225, 225)
                    MainTable.Cells(iLine, 0).SpanCols = 9
                    tCompName = ""
                    If SysVar.TCustomerTable.Find("CUST_ID:" & PrepareStr(tOldCustId.ToString), "CUSTOMER_CUSTID", False, False) Then
                        tCompName = GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim & "  " & tOldCustId.ToString.Trim
                    End If

                    MainTable.Cells(iLine, 0).Text = tCompName.ToString
                    iLine = iLine + 1

                End If
                'Print Invoice
                If SysVar.TInvoiceTable.Get("InvDate").IsNull Then
                    ' An invoice with no date gets a blank date cell instead of failing in Format.
                    MainTable.Cells(iLine, 0).Text = " "
                Else
                    MainTable.Cells(iLine, 0).Text = Format(SysVar.TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
                End If

                MainTable.Cells(iLine, 1).Text = tInv
                ' The format puts in thousands separators and two decimals, so 1234567.5 prints as
                ' $1,234,567.50.
                MainTable.Cells(iLine, 2).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "SubTot"), "$###,###,##0.00")
                MainTable.Cells(iLine, 3).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "Gst"), "$###,###,##0.00")
                MainTable.Cells(iLine, 4).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "Pst"), "$###,###,##0.00")
                MainTable.Cells(iLine, 5).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "OtherTax1"), "$###,###,##0.00")
                MainTable.Cells(iLine, 6).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "HandShip"), "$###,###,##0.00")
                MainTable.Cells(iLine, 7).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "Total"), "$###,###,##0.00")
                MainTable.Cells(iLine, 8).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "Outstand"), "$###,###,##0.00")
                MainTable.Rows(iLine).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                iTot(1) = iTot(1) + GetDoubleData(SysVar.TInvoiceTable, "SubTot")
                iTot(2) = iTot(2) + GetDoubleData(SysVar.TInvoiceTable, "Gst")
                iTot(3) = iTot(3) + GetDoubleData(SysVar.TInvoiceTable, "Pst")
                iTot(4) = iTot(4) + GetDoubleData(SysVar.TInvoiceTable, "OtherTax1")
                iTot(5) = iTot(5) + GetDoubleData(SysVar.TInvoiceTable, "HandShip")
                iTot(6) = iTot(6) + GetDoubleData(SysVar.TInvoiceTable, "Total")
                iTot(7) = iTot(7) + GetDoubleData(SysVar.TInvoiceTable, "OutStand")
                For j = 1 To 7
                    ' The running totals are rounded after each invoice so floating error does not
                    ' build up. For example, 0.1 + 0.2 gives 0.30000000000000004, which is stored
                    ' as 0.3 before the next invoice is added.
                    iTot(j) = Math.Round(iTot(j), 2)
                Next
                iLine = iLine + 1
                SysVar.TInvoiceTable.Next()
            Loop

            If bPrintData Then
                ' After a group, the layout is an empty spacer row across all nine columns, then
                ' the totals row. In the totals row the label spans the first two columns and the
                ' sums fill columns 2 to 8.
                MainTable.Cells(iLine, 0).SpanCols = 9
                iLine = iLine + 1
                MainTable.Cells(iLine, 0).SpanCols = 2

                MainTable.Rows(iLine).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
                MainTable.Cells(iLine, 0).Text = " CUSTOMER TOTALS:"
                MainTable.Cells(iLine, 2).Text = Format(iTot(1), "$###,###,##0.00")
                MainTable.Cells(iLine, 3).Text = Format(iTot(2), "$###,###,##0.00")
                MainTable.Cells(iLine, 4).Text = Format(iTot(3), "$###,###,##0.00")
                MainTable.Cells(iLine, 5).Text = Format(iTot(4), "$###,###,##0.00")
                MainTable.Cells(iLine, 6).Text = Format(iTot(5), "$###,###,##0.00")
                MainTable.Cells(iLine, 7).Text = Format(iTot(6), "$###,###,##0.00")
                MainTable.Cells(iLine, 8).Text = Format(iTot(7), "$###,###,##0.00")
                iLine = iLine + 1

                'gTot = GrandTOTALS
                For j = 1 To 7
                    ' The rounded customer totals are added to the grand totals, which are rounded
                    ' again for the same reason.
                    gTot(j) = gTot(j) + iTot(j)
                    gTot(j) = Math.Round(gTot(j), 2)
                Next
                ' A grey empty row is left after each customer's totals, and iLine moves past it.
                MainTable.Rows(iLine).Style.BackColor = Color.FromArgb(225, 225, 225)

                iLine = iLine + 1

                bPrintData = False
            End If

            ' With a customer code, the filter already limits the table to that customer, so the
            ' loop stops after the first group.
            If tCust_ID.ToString.Trim.Length > 0 Then
                Exit Do
            End If

        Loop

        'PRINT GRAND TOTAL OF ALL CUSTOMERS
        MainTable.Cells(iLine, 0).SpanCols = 9
        iLine = iLine + 1

        MainTable.Rows(iLine).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        MainTable.Cells(iLine, 0).SpanCols = 2
        MainTable.Cells(iLine, 0).Text = " GRAND TOTALS:"
        MainTable.Cells(iLine, 2).Text = Format(gTot(1), "$###,###,##0.00")
        MainTable.Cells(iLine, 3).Text = Format(gTot(2), "$###,###,##0.00")
        MainTable.Cells(iLine, 4).Text = Format(gTot(3), "$###,###,##0.00")
        MainTable.Cells(iLine, 5).Text = Format(gTot(4), "$###,###,##0.00")
        MainTable.Cells(iLine, 6).Text = Format(gTot(5), "$###,###,##0.00")
        MainTable.Cells(iLine, 7).Text = Format(gTot(6), "$###,###,##0.00")
        MainTable.Cells(iLine, 8).Text = Format(gTot(7), "$###,###,##0.00")
        iLine = iLine + 1

        'Format Data
        MainTable.CellStyle.FontSize = 9
        MainTable.CellStyle.Padding.All = "1mm"

        MainTable.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)

        MainTable.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)

        MainTable.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        MainTable.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)

        ' The finished table is appended to the body, which is why the callers clear Pdoc after
        ' showing it.
        Pdoc.Body.Children.Add(MainTable)

        MainTable = Nothing
        HeaderTable = Nothing
        iLine = 0
        tCompName = Nothing
        tCust_ID = Nothing
        tOldCustId = Nothing
        iTot = Nothing
        gTot = Nothing

        ecDate = Nothing
        bcDate = Nothing
        tInv = Nothing
        j = Nothing
        bPrintData = Nothing
        tFilterStatement = Nothing

        lblMsg.Visible = False
        ' The filter is removed and the table moved back to its first record so that other code
        ' using SysVar.TInvoiceTable does not see this report's selection. The active index is
        ' left as INVOICE_CUSTINV.
        SysVar.TInvoiceTable.ResetFilter()
        SysVar.TInvoiceTable.First()

        GC.Collect()
    End Sub
#End Region
End Class
