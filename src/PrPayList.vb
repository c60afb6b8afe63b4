' Lets the user pick an invoice-date range and, optionally, one vendor, then renders a landscape
' payables report into the shared Pdoc document and shows it through PreviewNew. The Preview and
' Print buttons validate the dates the same way and then follow the same steps: call
' PrintPayInvList to fill Pdoc, call Pdoc.Generate, open PreviewNew, and clear Pdoc so the next
' run starts empty. PrintPayInvList filters TPayableTable by date and vendor and walks it in
' PAYABLE_VENDOR index order. It writes one block per vendor with subtotals, then grand totals.
' The vendor box is checked against TVendorTable when the user leaves it, and F5 or double-click
' opens the LookVend search, which passes its choice back through iStrData.
Imports C1.C1Preview
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports VistaDB
Imports VistaDB.Engine
Imports VistaDB.Provider
Imports Microsoft.VisualBasic.FileIO
Imports C1.Win

Public Class PrPayList

    ''' <summary>
    ''' Opens the LookVend search seeded with the current text, and reads the chosen code back from
    ''' the shared iStrData. That variable is set to a single space first so a value left by an
    ''' earlier lookup is never copied in. The text box changes only when the dialog returns OK.
    ''' </summary>
    Private Sub LookVendor()
        iStrData = " "
        Dim nForm As New LookVend(txtVendor.Text.ToString)
        If nForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtVendor.Text = iStrData.ToString
        End If
        nForm.Dispose()
    End Sub

    ''' <summary>
    ''' Releases the report document when the form closes; GC.Collect then forces a collection of
    ''' what it held.
    ''' </summary>
    Private Sub PrPayList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Turns Enter into a Tab keystroke so the user can step between fields with Enter. Marking the
    ''' key handled stops the Enter from also reaching the focused control.
    ''' </summary>
    Private Sub PrPayList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Sets hover help and the defaults: a date window ending today and an empty vendor box, which
    ''' means all vendors.
    ''' </summary>
    Private Sub PrPayList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(btnExit, "Close and Exit Print Payable List")
        ToolTip.SetToolTip(btnPrint, "Print Payables List directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Payables List")
        ToolTip.SetToolTip(C1DFromDate, "Print From Payable Invoice Date")
        ToolTip.SetToolTip(C1DToDate, "Print To Payable Invoice Date")
        ToolTip.SetToolTip(txtVendor, "Enter Vendor Code - Press F5 or Double Click to Search / Browse Vendor File")

        txtVendor.Clear()
        ' From is today minus 30 days and To is today. Because the filter includes both ends, an
        ' unedited run covers 31 calendar days.
        C1DFromDate.Value = VB.DateAdd(VB.DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the report and shows it modally in PreviewNew. Both dates must be set, with To
    ''' checked before From. Equal dates pass, since only a From later than To is rejected.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim iFromDate As Date
        Dim iToDate As Date

        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Payables Invoice Date!", MsgBoxStyle.OkOnly, "TO Payable Invoice Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Payable Invoice Date!", MsgBoxStyle.OkOnly, "From Payable Invoice Date Validation")
            Exit Sub
        End If

        iFromDate = C1DFromDate.Value
        iToDate = C1DToDate.Value
        ' Comparing .Date values means a time part on either value cannot reject a same-day range.
        If iFromDate.Date > iToDate.Date Then
            MsgBox("Error in Payable Invoice Date Range!", MsgBoxStyle.OkOnly, "Payable Invoice Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        ' The buttons stay disabled while the report is built and the preview is open, so a second
        ' click cannot start another run against the same Pdoc.
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        PrintPayInvList()

        ' Generate must come after PrintPayInvList, which only adds the body table to Pdoc; the
        ' preview displays the generated pages.
        Pdoc.Generate()
        Dim pvNew As New PreviewNew(Pdoc, "Print Payables List", False)
        pvNew.ShowDialog(Me)
        pvNew.Dispose()

        ' PrintPayInvList adds a new table to Pdoc.Body on every call, so clearing here keeps the
        ' next preview or print from also containing this report.
        Pdoc.Clear()
        GC.Collect()

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True

        iFromDate = Nothing
        iToDate = Nothing


        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same validation and build steps as btnPreview_Click, except PreviewNew gets True as its
    ''' third argument and is opened with Show instead of ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim iFromDate As Date
        Dim iToDate As Date

        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Payable Invoice Date!", MsgBoxStyle.OkOnly, "TO Payable Invoice Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Payable Invoice Date!", MsgBoxStyle.OkOnly, "From Payable Invoice Date Validation")
            Exit Sub
        End If

        iFromDate = C1DFromDate.Value
        iToDate = C1DToDate.Value

        If iFromDate.Date > iToDate.Date Then
            MsgBox("Error in Payable Invoice Date Range!", MsgBoxStyle.OkOnly, "Payable Invoice Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        Cursor.Current = Cursors.WaitCursor
        PrintPayInvList()

        Pdoc.Generate()
        Dim pvNew As New PreviewNew(Pdoc, "Print Payables List", True)
        pvNew.Show(Me)
        pvNew.Dispose()

        Pdoc.Clear()
        GC.Collect()

        ' Returns focus to this form and re-enables the buttons once the document has been
        ' cleared.
        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        iFromDate = Nothing
        iToDate = Nothing

    End Sub

    Private Sub txtVendor_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.DoubleClick
        LookVendor()
    End Sub

    ''' <summary>
    ''' F5 opens the same vendor search as double-clicking; setting Handled stops the key from being
    ''' processed further.
    ''' </summary>
    Private Sub txtVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F5 Then
            e.Handled = True
            LookVendor()
        End If
    End Sub

    ''' <summary>
    ''' Checks the typed vendor code when focus leaves the box and shows the vendor's name in
    ''' lblVendName. An empty box is accepted and leaves the label blank, which means every vendor
    ''' is reported.
    ''' </summary>
    Private Sub txtVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor.Validating
        Dim iString As String = txtVendor.Text.ToString.ToUpper.Trim

        lblVendName.ResetText()

        If iString.ToString.Length > 0 Then
            ' Codes shorter than 20 characters go through FillInSpace with width 20 before the
            ' search on the VENDOR_VENDOR index.
            If iString.ToString.Length < 20 Then
                iString = FillInSpace(iString.ToString, 20)
            End If
            If TVendorTable.Find("VENDOR:" & PrepareStr(iString.ToString), "VENDOR_VENDOR", False, False) Then
                lblVendName.Text = GetStrData(TVendorTable, "Name").ToString.Trim
            Else
                ' An unknown code is cleared, and Cancel keeps focus in the box, so the user must
                ' enter a valid code or leave it empty.
                MsgBox("Vendor Code NOT on File.", MsgBoxStyle.Critical, "Vendor Code Validation")
                txtVendor.Clear()
                e.Cancel = True
            End If
        End If

        iString = Nothing
    End Sub

    ''' <summary>
    ''' Fills Pdoc with a page-header table and the report body table. iView is always the next free
    ''' row of TableSm. iValue and iGrandTotal use indexes 1 to 5 for amount, GST, PST, total and
    ''' outstanding balance; index 0 is never used.
    ''' </summary>
    Private Sub PrintPayInvList()
        Dim iView As Integer = 0
        Dim iTextStr As String = ""
        Dim iVendor As String = ""
        Dim iCurVendor As String = ""
        Dim iValue(5) As Double
        Dim iGrandTotal(5) As Double
        Dim iFromDate As Date
        Dim iToDate As Date
        Dim I As Integer = 0
        Dim iFirst As Boolean = True
        Dim TableHd As C1.C1Preview.RenderTable
        Dim TableSm As C1.C1Preview.RenderTable

        iVendor = txtVendor.Text.ToString.Trim
        If iVendor.ToString.Length > 0 Then
            ' Applies the same width-20 FillInSpace step as the validation handler, so the vendor
            ' filter compares against the same form of code.
            If iVendor.ToString.Length < 20 Then
                iVendor = FillInSpace(iVendor.ToString, 20)
            End If
        End If

        TableHd = New C1.C1Preview.RenderTable(Pdoc)
        TableSm = New C1.C1Preview.RenderTable(Pdoc)
        'Setup page details
        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        TSysValueTable.First()

        ' Placing TableHd in the page header repeats the company name, run date, title, page
        ' numbers and date range on every page. Rows 0 and 2 span all three columns.
        Pdoc.PageLayout.PageHeader = TableHd 'add the table to Page header
        TableHd.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        TableHd.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        TableHd.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto

        TableHd.Style.Spacing.Bottom = "2mm"
        TableHd.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        TableHd.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        TableHd.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        TableHd.Cells(0, 0).SpanCols = 3
        TableHd.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        TableHd.Cells(0, 0).Text = GetStrData(TSysValueTable, "Company").ToString.Trim
        TableHd.Cells(0, 0).Style.FontSize = 12
        TableHd.Cells(0, 0).Style.FontBold = True
        TableHd.Cells(0, 0).Style.FontUnderline = True

        TableHd.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        TableHd.Cells(1, 0).Style.FontSize = 10
        TableHd.Cells(1, 0).Style.FontBold = True

        TableHd.Cells(1, 1).Text = "PAYABLES INVOICE LIST"
        TableHd.Cells(1, 1).Style.FontSize = 10
        TableHd.Cells(1, 1).Style.FontBold = True

        ' [PageNo] and [PageCount] are tags the C1 preview engine replaces with real numbers when
        ' the pages are generated.
        TableHd.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        TableHd.Cells(1, 2).Style.FontSize = 10
        TableHd.Cells(1, 2).Style.FontBold = True

        TableHd.Cells(2, 0).SpanCols = 3
        TableHd.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center

        TableHd.Cells(2, 0).Text = "FROM Payables Invoice Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        TableHd.Cells(2, 0).Style.FontSize = 10
        TableHd.Cells(2, 0).Style.FontBold = True

        iView = 0
        ' Makes row 0 a header row group so the column titles repeat at the top of each page the
        ' body table breaks onto.
        TableSm.RowGroups(0, 1).PageHeader = True

        TableSm.Cells(0, 0).Text = "INV. DATE"
        TableSm.Cells(0, 1).Text = "INVOICE"
        TableSm.Cells(0, 2).Text = "DESCRIPTION"
        TableSm.Cells(0, 3).Text = "AMOUNT"
        ' The GST heading text comes from GetTaxText for the To date, and the PST heading comes
        ' from iPstText.
        TableSm.Cells(0, 4).Text = GetTaxText("GST", CDate(C1DToDate.Text).Date).ToString.Trim
        TableSm.Cells(0, 5).Text = iPstText.ToString.Trim
        TableSm.Cells(0, 6).Text = "TOTAL"
        TableSm.Cells(0, 7).Text = "BALANCE"
        TableSm.Cells(0, 8).Text = "PAYABLE TYPE"

        TableSm.Rows(0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Bold)
        TableSm.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        TableSm.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        TableSm.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        TableSm.Cols(0).Width = 0.9 'INV. DATE
        TableSm.Cols(1).Width = 1.1 'INVOICE
        TableSm.Cols(2).Width = 2.4 'DESCRIPTION
        TableSm.Cols(3).Width = 1.0 'AMOUNT
        TableSm.Cols(4).Width = 0.9 'GST
        TableSm.Cols(5).Width = 0.9 'PST
        TableSm.Cols(6).Width = 1.0 'TOTAL
        TableSm.Cols(7).Width = 1.0 'BALANCE
        TableSm.Cols(8).Width = 1.4 'PAYABLE TYPE

        TableSm.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
        TableSm.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
        TableSm.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right
        TableSm.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Right
        TableSm.Cols(7).Style.TextAlignHorz = AlignHorzEnum.Right

        ' Row 0 holds the column headings, so data rows start at row 1.
        iView = 1

        For I = 1 To 5
            iGrandTotal(I) = 0.0
        Next
        lblMsg.Visible = True
        lblMsg.Text = "Processing Payable Invoice List..."
        lblMsg.Refresh()

        iToDate = C1DToDate.Value
        iFromDate = C1DFromDate.Value

        ' The index is set before filtering so records come out in PAYABLE_VENDOR order. The
        ' grouping loop below expects all records with the same Vendor value to be adjacent;
        ' otherwise a vendor would get several separate blocks.
        TPayableTable.ActiveIndex = "PAYABLE_VENDOR"

        If iVendor.ToString.Trim.Length > 0 Then
            ' Both date bounds are inclusive. When a vendor is entered, the filter also matches
            ' that code, so at most one group can result.
            TPayableTable.SetFilter("(INVDATE >= '" & RetDBFromDateFormatTime(iFromDate.Date) & "' AND INVDATE <= '" & RetDBDateFormatTime(iToDate.Date) & "') AND VENDOR = " & PrepareStr(iVendor.ToString), True)
        Else
            TPayableTable.SetFilter("INVDATE >= '" & RetDBFromDateFormatTime(iFromDate.Date) & "' AND INVDATE <= '" & RetDBDateFormatTime(iToDate.Date) & "'", True)
        End If

        TPayableTable.First()

        ' Each pass of the outer loop handles one vendor group. iValue is zeroed and iFirst set
        ' False so the vendor heading is written once, on the group's first record.
        While Not TPayableTable.EndOfTable

            For I = 1 To 5
                iValue(I) = 0.0
            Next

            iFirst = False
            'Set up vendor header
            iCurVendor = GetStrData(TPayableTable, "Vendor").ToString
            ' The inner loop consumes records while Vendor equals the group's code. The EndOfTable
            ' check ends it after the last record of the filtered table.
            While GetStrData(TPayableTable, "Vendor").ToString = iCurVendor.ToString And Not TPayableTable.EndOfTable

                If Not iFirst Then
                    iFirst = True
                    lblMsg.Text = "Processing Vendor: " & iCurVendor.ToString.Trim
                    lblMsg.Refresh()

                    ' The heading row spans all nine columns and shows the vendor name followed by
                    ' the code. If the code is not found in TVendorTable, the heading is left
                    ' empty.
                    TableSm.Cells(iView, 0).SpanCols = 9
                    iTextStr = ""
                    If TVendorTable.Find("VENDOR:" + PrepareStr(iCurVendor.ToString), "VENDOR_VENDOR", False, False) Then
                        iTextStr = GetStrData(TVendorTable, "Name").ToString.Trim & "  " & iCurVendor.ToString.Trim
                    End If
                    TableSm.Cells(iView, 0).Text = iTextStr.ToString

                    TableSm.Rows(iView).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Bold)
                    TableSm.Rows(iView).Style.BackColor = Color.FromArgb(225, 225, 225)
                    iView = iView + 1
                End If

                'Set up data
                If TPayableTable.Get("InvDate").IsNull Then
                    TableSm.Cells(iView, 0).Text = " "
                Else
                    TableSm.Cells(iView, 0).Text = Format(TPayableTable.Get("InvDate").Value, "MMM dd, yyyy")
                End If

                TableSm.Cells(iView, 1).Text = GetStrData(TPayableTable, "InvoiceNum").ToString.Trim
                TableSm.Cells(iView, 2).Text = GetStrData(TPayableTable, "Descript").ToString.Trim

                TableSm.Cells(iView, 3).Text = Format(GetDoubleData(TPayableTable, "Amount"), "$###,###,##0.00")
                TableSm.Cells(iView, 4).Text = Format(GetDoubleData(TPayableTable, "Gst"), "$###,###,##0.00")
                TableSm.Cells(iView, 5).Text = Format(GetDoubleData(TPayableTable, "Pst"), "$###,###,##0.00")
                TableSm.Cells(iView, 6).Text = Format(GetDoubleData(TPayableTable, "Total"), "$###,###,##0.00")
                TableSm.Cells(iView, 7).Text = Format(GetDoubleData(TPayableTable, "Outstand"), "$###,###,##0.00")

                TableSm.Cells(iView, 8).Text = GetStrData(TPayableTable, "APCode").ToString.Trim

                iValue(1) = iValue(1) + GetDoubleData(TPayableTable, "Amount")
                iValue(2) = iValue(2) + GetDoubleData(TPayableTable, "Gst")
                iValue(3) = iValue(3) + GetDoubleData(TPayableTable, "Pst")
                iValue(4) = iValue(4) + GetDoubleData(TPayableTable, "Total")
                iValue(5) = iValue(5) + GetDoubleData(TPayableTable, "OutSTand")

                ' Running totals are rounded to two decimals after each record so floating-point
                ' error does not build up. For example, 0.10 plus 0.20 gives 0.30000000000000004,
                ' which rounds back to 0.3. Math.Round's default rounds exact midpoints to the
                ' even digit.
                For I = 1 To 5
                    iValue(I) = Math.Round(iValue(I), 2)
                Next

                TableSm.Rows(iView).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Regular)
                iView = iView + 1
                TPayableTable.Next()
            End While

            'Set up total
            If iFirst Then
                ' Each vendor's totals take three rows: an empty spanning row, a bold VENDOR
                ' TOTALS row whose label spans two columns, then a shaded empty separator row. For
                ' example, with the heading at row 1 and two invoices at rows 2 and 3, the spacer
                ' is row 4, totals row 5 and the separator row 6. The next vendor's heading then
                ' starts at row 7.
                TableSm.Cells(iView, 0).SpanCols = 9
                iView = iView + 1 'set up space for wrap of description
                TableSm.Cells(iView, 0).SpanCols = 2
                TableSm.Cells(iView, 0).Text = " VENDOR TOTALS:"
                TableSm.Cells(iView, 3).Text = Format(iValue(1), "$###,###,##0.00")
                TableSm.Cells(iView, 4).Text = Format(iValue(2), "$###,###,##0.00")
                TableSm.Cells(iView, 5).Text = Format(iValue(3), "$###,###,##0.00")
                TableSm.Cells(iView, 6).Text = Format(iValue(4), "$###,###,##0.00")
                TableSm.Cells(iView, 7).Text = Format(iValue(5), "$###,###,##0.00")

                TableSm.Rows(iView).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Bold)
                iView = iView + 1

                For I = 1 To 5
                    ' Grand totals add the already rounded vendor totals and are rounded again, so
                    ' they match the sum of the printed vendor lines.
                    iGrandTotal(I) = iGrandTotal(I) + iValue(I)
                    iGrandTotal(I) = Math.Round(iGrandTotal(I), 2)
                Next

                TableSm.Rows(iView).Style.BackColor = Color.FromArgb(225, 225, 225)
                iView = iView + 1
                iFirst = False
            End If

            ' When a single vendor was chosen, only one group exists, so the loop stops after it
            ' and the grand totals equal that vendor's totals.
            If iVendor.ToString.Trim.Length > 0 Then
                Exit While
            End If
        End While
        'Set up Grand total
        TableSm.Cells(iView, 0).SpanCols = 9
        iView = iView + 1 'set up space for wrap of description
        TableSm.Cells(iView, 0).SpanCols = 2
        TableSm.Cells(iView, 0).Text = " GRAND TOTALS:"
        TableSm.Cells(iView, 3).Text = Format(iGrandTotal(1), "$###,###,##0.00")
        TableSm.Cells(iView, 4).Text = Format(iGrandTotal(2), "$###,###,##0.00")
        TableSm.Cells(iView, 5).Text = Format(iGrandTotal(3), "$###,###,##0.00")
        TableSm.Cells(iView, 6).Text = Format(iGrandTotal(4), "$###,###,##0.00")
        TableSm.Cells(iView, 7).Text = Format(iGrandTotal(5), "$###,###,##0.00")

        TableSm.Rows(iView).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Bold)
        iView = iView + 1

        ' Shared cell style, padding, borders and grid lines are applied once the rows exist, and
        ' only then is the finished table added to the document body.
        TableSm.CellStyle.FontSize = 9
        TableSm.CellStyle.Padding.All = "1mm"
        TableSm.Style.Borders.All = New LineDef("1pt", System.Drawing.Color.Black)
        TableSm.Style.GridLines.All = New LineDef("1pt", System.Drawing.Color.Black)

        TableSm.Style.GridLines.Horz = New LineDef("1pt", System.Drawing.Color.Black)
        TableSm.Style.GridLines.Vert = New LineDef("1pt", System.Drawing.Color.Black)
        Pdoc.Body.Children.Add(TableSm)

        TableSm = Nothing
        TableHd = Nothing
        iView = 0
        iTextStr = Nothing
        iVendor = Nothing
        iCurVendor = Nothing
        iValue = Nothing
        iGrandTotal = Nothing
        iFromDate = Nothing
        iToDate = Nothing
        I = Nothing
        iFirst = Nothing
        lblMsg.Visible = False

        ' Removes the filter and rewinds TPayableTable so other code using this shared table sees
        ' all of it again.
        TPayableTable.ResetFilter()
        TPayableTable.First()
        GC.Collect()
    End Sub


End Class
