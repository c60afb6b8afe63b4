' Builds and shows a report of invoices grouped by salesperson over an invoice date range, using
' the form's shared C1 print document Pdoc. The Preview and Print buttons check the dates, call
' PrintSalesInvList to fill Pdoc, generate it, pass it to PreviewNew, and then clear it so the
' next run starts empty. The salesperson box can be filled from a lookup dialog (F5 or double
' click), which returns its pick through SysVar.iStrData, and is checked against the employee
' table when it loses focus. An empty box reports every salesperson. The shared invoice table is
' filtered while the report is built and its filter is removed afterwards.
Imports System.ComponentModel
Imports C1.C1Preview
Public Class PrSalesPerson
    ''' <summary>
    ''' Opens the employee lookup dialog, passing it the current text, and copies the trimmed value
    ''' from SysVar.iStrData into the box only when the dialog returns OK.
    ''' </summary>
    Private Sub LookEmpId()
        ' The shared variable is cleared first so only a value set by this dialog is read back.
        SysVar.iStrData = " "
        Dim Look As New LookEmp(txtEmpCode.Text.ToString)
        If Look.ShowDialog() = DialogResult.OK Then
            txtEmpCode.Text = SysVar.iStrData.ToString.Trim
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        Look.Dispose()
    End Sub
    Private Sub PrSalesPerson_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pdoc is shared by every preview and print run of this form, so it is released only when
        ' the form closes.
        Pdoc.Dispose()
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Turns Enter into Tab so Enter moves to the next field. This handler sees keys typed in child
    ''' controls only when the form's KeyPreview is on.
    ''' </summary>
    Private Sub PrSalesPerson_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled stops the default Enter processing before the Tab is sent.
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    ''' <summary>
    ''' Sets the tooltips, makes typed salesperson codes upper case, and defaults the range to the
    ''' 30 days before today through today.
    ''' </summary>
    Private Sub PrSalesPerson_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Sales by Salesperson")
        ToolTip.SetToolTip(btnPrint, "Print Sales by Salesperson directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Sales by Salesperson")
        ToolTip.SetToolTip(C1DFromDate, "Print From Invoice Date")
        ToolTip.SetToolTip(C1DToDate, "Print To Invoice Date")
        ToolTip.SetToolTip(ChkBadDebt, "Include Invoices Marked as Bad Debt")
        ToolTip.SetToolTip(txtEmpCode, "Enter Salesperson ID (Employee ID) - to print for one salesperson. - Press F5 or Double Click to Search / Browse Employee File")
        txtEmpCode.Clear()
        txtEmpCode.CharacterCasing = CharacterCasing.Upper
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Checks the To date, then the From date, then their order. It locks the buttons while the
    ''' report is built and previewed so a second click cannot start another build on the shared
    ''' Pdoc.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If
        Dim TmpFromDate As Date = CDate(C1DFromDate.Value)
        Dim TmpToDate As Date = CDate(C1DToDate.Value)
        ' Only the date parts are compared, so the time of day does not matter. A range of one day
        ' is accepted.
        If TmpFromDate.Date > TmpToDate.Date Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        PrintSalesInvList()
        Pdoc.Generate()
        Dim TmpFPreview As New PreviewNew(Pdoc, "Print Sales by Salesperson", False)
        TmpFPreview.ShowDialog(Me)
        TmpFPreview.Dispose()
        ' PrintSalesInvList adds its table to Pdoc's body, so Pdoc must be cleared here or the
        ' next run would add a second copy of the report.
        Pdoc.Clear()
        GC.Collect()
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        Cursor.Current = Cursors.Default
        TmpFromDate = Nothing
        TmpToDate = Nothing
    End Sub
    ''' <summary>
    ''' Runs the same validation and build as Preview, but hands the generated document to
    ''' PreviewNew with its last argument set to True.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If
        Dim TmpFromDate As Date = CDate(C1DFromDate.Value)
        Dim TmpToDate As Date = CDate(C1DToDate.Value)
        If TmpFromDate.Date > TmpToDate.Date Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        PrintSalesInvList()
        Pdoc.Generate()
        Dim TmpFPrint As New PreviewNew(Pdoc, "Print Sales by Salesperson", True)
        TmpFPrint.Show(Me)
        TmpFPrint.Dispose()
        ' Clears the document for the same reason as in Preview, so repeated prints do not pile up
        ' content.
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        TmpFromDate = Nothing
        TmpToDate = Nothing
    End Sub
    Private Sub txtEmpCode_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmpCode.DoubleClick
        LookEmpId()
    End Sub
    Private Sub txtEmpCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmpCode.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookEmpId()
        End If
    End Sub
    ''' <summary>
    ''' Looks up a typed code in the employee table and shows the first and last name. An empty box
    ''' leaves the label blank, and the report then covers all salespersons.
    ''' </summary>
    Private Sub txtEmpCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtEmpCode.Validating
        Dim TmpEmpCode As String = txtEmpCode.Text.ToString.Trim
        lblEmpName.ResetText()
        If TmpEmpCode.ToString.Length > 0 Then
            ' The trimmed code is padded to 20 with SysFunc.FillInSpace before the index search,
            ' the same width PrintSalesInvList uses.
            TmpEmpCode = SysFunc.FillInSpace(TmpEmpCode.ToString, 20)
            If SysVar.TEmployeeTable.Find("EMPCODE:" & SysFunc.PrepareStr(TmpEmpCode.ToString), "EMPLOYEE_EMPCODE", False, False) = True Then
                lblEmpName.Text = DBFOpen.GetStrData(SysVar.TEmployeeTable, "FirstName").ToString.Trim & " " & DBFOpen.GetStrData(SysVar.TEmployeeTable, "LastName").ToString.Trim
            Else
                ' An unknown code is reported and the box is cleared. e.Cancel is not set, so
                ' focus still moves on and the report falls back to all salespersons.
                MsgBox("Employee ID NOT on File!", MsgBoxStyle.Critical, "Employee ID Validation")
                txtEmpCode.Clear()
            End If
        End If
        TmpEmpCode = Nothing
    End Sub
    ''' <summary>
    ''' Fills Pdoc with a page header table and a body table. It filters the shared invoice table,
    ''' walks it in EMPCODE index order, and writes a heading, one row per invoice and a totals row
    ''' for each run of invoices with the same EmpCode, followed by grand totals. The caller must
    ''' Generate and later Clear Pdoc.
    ''' </summary>
    Private Sub PrintSalesInvList()
        Dim iRowCnt As Integer
        Dim WCountry As Long
        Dim TmpEmpCode, WEmpName As String
        Dim WKey1 As String
        ' Slots 1 to 7 hold sub-total, GST, PST, other tax, shipping, total and balance. Slot 0 is
        ' never used. TotFields holds one salesperson and TotFields1 the grand total.
        Dim TotFields(7), TotFields1(7) As Double
        Dim TmpFromDate As Date
        Dim WKey2 As Long
        Dim TmpToDate As Date
        Dim TmpFiltOK As Boolean
        Dim TmpStr As String
        TmpEmpCode = txtEmpCode.Text.ToString.Trim
        If TmpEmpCode.ToString.Length > 0 Then
            ' The code is padded to the same width as in txtEmpCode_Validating so the filter
            ' compares equal-length codes.
            If TmpEmpCode.ToString.Length < 20 Then TmpEmpCode = SysFunc.FillInSpace(TmpEmpCode.ToString, 20)
        End If
        ' TmpRTable becomes the page header and is repeated on every page. TmpRTable1 holds the
        ' report body.
        Dim TmpRTable As RenderTable = New RenderTable(Pdoc)
        Dim TmpRTable1 As RenderTable = New RenderTable(Pdoc)
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        ' Moves the system values table to its first record so the company name is read from it.
        SysVar.TSysValueTable.First()
        Pdoc.PageLayout.PageHeader = TmpRTable
        TmpRTable.Cols(0).SizingMode = TableSizingModeEnum.Auto
        TmpRTable.Cols(1).SizingMode = TableSizingModeEnum.Auto
        TmpRTable.Cols(2).SizingMode = TableSizingModeEnum.Auto
        TmpRTable.Style.Spacing.Bottom = "2mm"
        TmpRTable.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        TmpRTable.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        TmpRTable.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        TmpRTable.Cells(0, 0).SpanCols = 3
        TmpRTable.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        TmpRTable.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        TmpRTable.Cells(0, 0).Style.FontSize = 12
        TmpRTable.Cells(0, 0).Style.FontBold = True
        TmpRTable.Cells(0, 0).Style.FontUnderline = True

        TmpRTable.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        TmpRTable.Cells(1, 0).Style.FontSize = 10
        TmpRTable.Cells(1, 0).Style.FontBold = True

        TmpRTable.Cells(1, 1).Text = "SALES BY SALESPERSON AND INVOICE DATE"
        TmpRTable.Cells(1, 1).Style.FontSize = 10
        TmpRTable.Cells(1, 1).Style.FontBold = True
        ' [PageNo] and [PageCount] are C1 tags filled in when the document is generated, so each
        ' page shows its own number.
        TmpRTable.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        TmpRTable.Cells(1, 2).Style.FontSize = 10
        TmpRTable.Cells(1, 2).Style.FontBold = True
        TmpRTable.Cells(2, 0).SpanCols = 3
        TmpRTable.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        TmpRTable.Cells(2, 0).Text = "From Invoice Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        TmpRTable.Cells(2, 0).Style.FontSize = 10
        TmpRTable.Cells(2, 0).Style.FontBold = True

        iRowCnt = 0
        ' Marks row 0 as a header row group so the column titles repeat at the top of every page.
        TmpRTable1.RowGroups(0, 1).PageHeader = True
        TmpRTable1.Cells(0, 0).Text = "INV. DATE"
        TmpRTable1.Cells(0, 1).Text = "INVOICE"
        TmpRTable1.Cells(0, 2).Text = "SUB-TOTAL"
        ' The GST column title is taken for the To date of the range.
        TmpRTable1.Cells(0, 3).Text = SysFunc.GetTaxText("GST", CDate(C1DToDate.Text)).ToString.Trim
        TmpRTable1.Cells(0, 4).Text = SysVar.iPstText.ToString.Trim
        TmpRTable1.Cells(0, 5).Text = SysVar.iOtherTax1Text.ToString.Trim
        TmpRTable1.Cells(0, 6).Text = "SHIPPING"
        TmpRTable1.Cells(0, 7).Text = "TOTAL"
        TmpRTable1.Cells(0, 8).Text = "BALANCE"

        TmpRTable1.Cols(0).Width = 0.9
        TmpRTable1.Cols(1).Width = 0.8
        TmpRTable1.Cols(2).Width = 1
        TmpRTable1.Cols(3).Width = 1
        TmpRTable1.Cols(4).Width = 1
        TmpRTable1.Cols(5).Width = 1
        TmpRTable1.Cols(6).Width = 1
        TmpRTable1.Cols(7).Width = 1
        TmpRTable1.Cols(8).Width = 1

        TmpRTable1.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        TmpRTable1.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        TmpRTable1.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        TmpRTable1.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        TmpRTable1.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
        TmpRTable1.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
        TmpRTable1.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right
        TmpRTable1.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Right
        TmpRTable1.Cols(7).Style.TextAlignHorz = AlignHorzEnum.Right
        TmpRTable1.Cols(8).Style.TextAlignHorz = AlignHorzEnum.Right
        ' Row 0 holds the column titles, so report rows start at 1.
        iRowCnt = 1
        For WCountry = 1 To 7
            TotFields1(WCountry) = 0
        Next WCountry
        lblMsg.Visible = True
        lblMsg.Text = "Processing Invoice List..."
        lblMsg.Refresh()
        TmpToDate = CDate(C1DToDate.Value)
        TmpFromDate = CDate(C1DFromDate.Value)
        ' The EMPCODE index must be active when the loop runs, because grouping depends on
        ' invoices of one salesperson being next to each other.
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_EMPCODE"
        If TmpEmpCode.ToString.Trim.Length > 0 Then
            ' For a single salesperson, the code is added to the date range. The From and To dates
            ' go through different SysFunc formatters.
            WKey1 = "EMPCODE = " & SysFunc.PrepareStr(TmpEmpCode.ToString) & " AND(INVDATE >= '" & SysFunc.RetDBFromDateFormatTime(TmpFromDate.Date) & "' AND INVDATE <= '" & SysFunc.RetDBDateFormatTime(TmpToDate.Date) & "')"
        Else
            WKey1 = "INVDATE >= '" & SysFunc.RetDBFromDateFormatTime(TmpFromDate.Date) & "' AND INVDATE <= '" & SysFunc.RetDBDateFormatTime(TmpToDate.Date) & "'"
        End If
        ' Only closed, non-void invoices are included. Bad-debt invoices are left out unless the
        ' check box is ticked.
        WKey1 = WKey1.ToString & " AND INVSTAT = 'CLOSED' AND VOID = False"
        If ChkBadDebt.Checked = False Then
            WKey1 = WKey1.ToString & " AND BADDEBT = False"
        End If
        SysVar.TInvoiceTable.SetFilter(WKey1.ToString, True)
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_EMPCODE"
        SysVar.TInvoiceTable.First()
        ' Each pass of the outer loop handles one group of consecutive records sharing an EmpCode.
        ' The inner loop reads records until the untrimmed code changes or the table ends.
        Do While SysVar.TInvoiceTable.EndOfTable = False
            For WCountry = 1 To 7
                TotFields(WCountry) = 0
            Next WCountry
            TmpFiltOK = False
            WEmpName = DBFOpen.GetStrData(SysVar.TInvoiceTable, "EmpCode").ToString
            Do While DBFOpen.GetStrData(SysVar.TInvoiceTable, "EmpCode").ToString = WEmpName.ToString And SysVar.TInvoiceTable.EndOfTable = False
                ' Records with a blank EmpCode are stepped over without rows or totals. Their
                ' group then writes no heading or totals block because TmpFiltOK stays False.
                If DBFOpen.GetStrData(SysVar.TInvoiceTable, "EmpCode").ToString.Trim.Length > 0 Then
                    WKey2 = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")
                    ' The first invoice of a group writes a shaded heading across all 9 columns as
                    ' "Last, First   CODE". If the employee is not found, the heading row stays
                    ' empty.
                    If TmpFiltOK = False Then
                        TmpFiltOK = True
                        lblMsg.Text = "Processing Salesperson: " & WEmpName.ToString.Trim
                        lblMsg.Refresh()
                        TmpRTable1.Cells(iRowCnt, 0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                        TmpRTable1.Rows(iRowCnt).Style.BackColor = Color.FromArgb(225, 225, 225)
                        TmpRTable1.Cells(iRowCnt, 0).SpanCols = 9
                        TmpStr = ""
                        If SysVar.TEmployeeTable.Find("EMPCODE:" & SysFunc.PrepareStr(WEmpName.ToString), "EMPLOYEE_EMPCODE", False, False) = True Then
                            TmpStr = DBFOpen.GetStrData(SysVar.TEmployeeTable, "LastName").ToString.Trim & ", " & DBFOpen.GetStrData(SysVar.TEmployeeTable, "FirstName").ToString.Trim & "   " & WEmpName.ToString.Trim
                        End If
                        TmpRTable1.Cells(iRowCnt, 0).Text = TmpStr.ToString
                        iRowCnt = iRowCnt + 1
                    End If
                    ' A null invoice date prints as a blank cell, but the invoice's amounts are
                    ' still listed and totalled.
                    If SysVar.TInvoiceTable.Get("InvDate").IsNull = True Then
                        TmpRTable1.Cells(iRowCnt, 0).Text = " "
                    Else
                        TmpRTable1.Cells(iRowCnt, 0).Text = Format(SysVar.TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
                    End If
                    TmpRTable1.Cells(iRowCnt, 1).Text = CStr(WKey2)

                    TmpRTable1.Cells(iRowCnt, 2).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "SubTot"), "$###,###,##0.00")
                    TmpRTable1.Cells(iRowCnt, 3).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Gst"), "$###,###,##0.00")
                    TmpRTable1.Cells(iRowCnt, 4).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Pst"), "$###,###,##0.00")
                    TmpRTable1.Cells(iRowCnt, 5).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax1"), "$###,###,##0.00")
                    TmpRTable1.Cells(iRowCnt, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "HandShip"), "$###,###,##0.00")
                    TmpRTable1.Cells(iRowCnt, 7).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total"), "$###,###,##0.00")
                    TmpRTable1.Cells(iRowCnt, 8).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Outstand"), "$###,###,##0.00")
                    TmpRTable1.Rows(iRowCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)

                    ' Each amount is read again from the record to add it to the salesperson
                    ' totals.
                    TotFields(1) = TotFields(1) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "SubTot")
                    TotFields(2) = TotFields(2) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Gst")
                    TotFields(3) = TotFields(3) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Pst")
                    TotFields(4) = TotFields(4) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax1")
                    TotFields(5) = TotFields(5) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "HandShip")
                    TotFields(6) = TotFields(6) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total")
                    TotFields(7) = TotFields(7) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OutStand")
                    ' Rounding after every invoice keeps the totals in whole cents. For example,
                    ' 0.1 + 0.2 gives 0.30000000000000004 as a Double and is stored as 0.3, so
                    ' printed totals match the printed rows.
                    For WCountry = 1 To 7
                        TotFields(WCountry) = Math.Round(TotFields(WCountry), 2)
                    Next WCountry
                    iRowCnt = iRowCnt + 1
                End If
                SysVar.TInvoiceTable.Next()
            Loop
            ' Closes a group: a blank full-width row, the totals row, adding into the grand
            ' totals, then an empty shaded row as a separator. With two invoices, the heading is
            ' row 1, the invoices are rows 2 and 3, the blank row is 4, the totals are on 5 and
            ' the separator is 6.
            If TmpFiltOK = True Then
                TmpRTable1.Cells(iRowCnt, 0).SpanCols = 9
                iRowCnt = iRowCnt + 1
                TmpRTable1.Cells(iRowCnt, 0).SpanCols = 2
                TmpRTable1.Rows(iRowCnt).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
                TmpRTable1.Cells(iRowCnt, 0).Text = " SALESPERSON TOTALS:"
                TmpRTable1.Cells(iRowCnt, 2).Text = Format(TotFields(1), "$###,###,##0.00")
                TmpRTable1.Cells(iRowCnt, 3).Text = Format(TotFields(2), "$###,###,##0.00")
                TmpRTable1.Cells(iRowCnt, 4).Text = Format(TotFields(3), "$###,###,##0.00")
                TmpRTable1.Cells(iRowCnt, 5).Text = Format(TotFields(4), "$###,###,##0.00")
                TmpRTable1.Cells(iRowCnt, 6).Text = Format(TotFields(5), "$###,###,##0.00")
                TmpRTable1.Cells(iRowCnt, 7).Text = Format(TotFields(6), "$###,###,##0.00")
                TmpRTable1.Cells(iRowCnt, 8).Text = Format(TotFields(7), "$###,###,##0.00")
                iRowCnt = iRowCnt + 1

                For WCountry = 1 To 7
                    TotFields1(WCountry) = TotFields1(WCountry) + TotFields(WCountry)
                    TotFields1(WCountry) = Math.Round(TotFields1(WCountry), 2)
                Next WCountry
                TmpRTable1.Rows(iRowCnt).Style.BackColor = Color.FromArgb(225, 225, 225)
                iRowCnt = iRowCnt + 1
                TmpFiltOK = False
            End If
            ' The filter already limits the table to the chosen salesperson, so the loop stops
            ' after that one group.
            If TmpEmpCode.ToString.Trim.Length > 0 Then
                Exit Do
            End If
        Loop
        ' Adds a blank full-width row, then the grand totals. In the two-invoice example these are
        ' rows 7 and 8, and iRowCnt ends at 9.
        TmpRTable1.Cells(iRowCnt, 0).SpanCols = 9
        iRowCnt = iRowCnt + 1
        TmpRTable1.Rows(iRowCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        TmpRTable1.Cells(iRowCnt, 0).SpanCols = 2
        TmpRTable1.Cells(iRowCnt, 0).Text = " GRAND TOTALS:"
        TmpRTable1.Cells(iRowCnt, 2).Text = Format(TotFields1(1), "$###,###,##0.00")
        TmpRTable1.Cells(iRowCnt, 3).Text = Format(TotFields1(2), "$###,###,##0.00")
        TmpRTable1.Cells(iRowCnt, 4).Text = Format(TotFields1(3), "$###,###,##0.00")
        TmpRTable1.Cells(iRowCnt, 5).Text = Format(TotFields1(4), "$###,###,##0.00")
        TmpRTable1.Cells(iRowCnt, 6).Text = Format(TotFields1(5), "$###,###,##0.00")
        TmpRTable1.Cells(iRowCnt, 7).Text = Format(TotFields1(6), "$###,###,##0.00")
        TmpRTable1.Cells(iRowCnt, 8).Text = Format(TotFields1(7), "$###,###,##0.00")
        iRowCnt = iRowCnt + 1
        ' Font size, padding, border and grid lines are applied to the whole body table after all
        ' rows exist.
        TmpRTable1.CellStyle.FontSize = 9
        TmpRTable1.CellStyle.Padding.All = "1mm"
        TmpRTable1.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        TmpRTable1.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        TmpRTable1.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        TmpRTable1.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)
        ' Adds the table to Pdoc's body. Pdoc.Clear in the callers is what removes it again.
        Pdoc.Body.Children.Add(TmpRTable1)
        TmpRTable1 = Nothing
        TmpRTable = Nothing
        iRowCnt = 0
        TmpStr = Nothing
        TmpEmpCode = Nothing
        WEmpName = Nothing
        Erase TotFields
        Erase TotFields1
        TmpToDate = Nothing
        TmpFromDate = Nothing
        WKey2 = 0
        WCountry = 0
        TmpFiltOK = False
        WKey1 = Nothing
        lblMsg.Visible = False
        ' Removes the report filter and moves back to the first record so other users of the
        ' shared invoice table see all rows. The EMPCODE index set above stays active.
        SysVar.TInvoiceTable.ResetFilter()
        SysVar.TInvoiceTable.First()
        GC.Collect()
    End Sub
End Class
