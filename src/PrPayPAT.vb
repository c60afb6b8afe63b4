' Lets the user choose an invoice date range and, optionally, one payables type, then builds a
' report of the matching payable invoices grouped by payables type, with a subtotal per group and
' grand totals at the end. On load the form fills the type combo from TAPTypeTable and sets the
' range to the last 30 days. The Preview and Print buttons check the dates and call
' PrintPayTypeList to fill the shared Pdoc. They then generate Pdoc, pass it to PreviewNew and
' clear it so the next run starts empty. PrintPayTypeList filters TPayableTable and walks it in
' APCODE index order, starting a new group whenever ApCode changes, and removes the filter when it
' is done.
Imports C1.C1Preview
Public Class PrPayPAT

#Region "PrPayPAT - Print Payables by Payables Type"

    ''' <summary>
    ''' Fills the type combo with two semicolon-separated columns. It adds a blank first row, then
    ''' one row per TAPTypeTable record in APTYPE_APCODE index order.
    ''' </summary>
    Private Sub LoadApCode()
        C1CApCode.AddItemTitles("CODE;PAYABLES TYPE")
        ' Choosing this blank row gives text that trims to empty in PrintPayTypeList, so no APCODE
        ' filter is applied and every type inside the date range is reported.
        C1CApCode.AddItem(Space(20) & ";" & Space(35))
        ' The index is set before First so the loop reads the types in code order.
        TAPTypeTable.ActiveIndex = "APTYPE_APCODE"
        TAPTypeTable.First()
        Do While Not TAPTypeTable.EndOfTable
            C1CApCode.AddItem(GetStrData(TAPTypeTable, "ApCode").ToString & ";" & GetStrData(TAPTypeTable, "Descript").ToString)
            TAPTypeTable.Next()
        Loop
    End Sub

    Private Sub PrPayPAT_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pdoc is shared by both the preview and print paths, so it is disposed only when the form
        ' closes.
        Pdoc.Dispose() : GC.Collect()
    End Sub

    Private Sub PrPayPAT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Return Then
            ' Marking the key handled stops the default Enter behaviour, and the Tab that is sent
            ' moves focus to the next control.
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrPayPAT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.ToolTip.SetToolTip(btnExit, "Close and Exit Print Payable List by Payable Type")
        Me.ToolTip.SetToolTip(btnPrint, "Print Payables List by Payable Type directly to Printer")
        Me.ToolTip.SetToolTip(btnPreview, "Preview Payables List by Payable Type")
        Me.ToolTip.SetToolTip(C1DFromDate, "Print From Payable Invoice Date")
        Me.ToolTip.SetToolTip(C1DToDate, "Print To Payable Invoice Date")
        Me.ToolTip.SetToolTip(C1CApCode, "Select Payabale type to print or leave blank for all")

        ' Now.Date has no time part, so the default range runs from midnight 30 days ago to
        ' midnight today.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date

        LoadApCode()

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim PrDFromDate As Date
        Dim PrDToDate As Date

        ' The To date is checked before the From date, and any failure exits before any buttons
        ' are disabled or document work starts.
        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in To Payables Invoice Date!", MsgBoxStyle.OkOnly, "TO Payable Invoice Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Payable Invoice Date!", MsgBoxStyle.OkOnly, "From Payable Invoice Date Validation")
            Exit Sub
        End If

        PrDFromDate = C1DFromDate.Value
        PrDToDate = C1DToDate.Value

        ' Only the date parts are compared, so equal From and To dates pass and report a single
        ' day.
        If PrDFromDate.Date > PrDToDate.Date Then
            MsgBox("Error in Payable Invoice Date Range!", MsgBoxStyle.OkOnly, "Payable Invoice Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        ' The buttons stay disabled while Pdoc is built and shown, so a second click cannot start
        ' another build of the same shared document.
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        ' PrintPayTypeList only adds content to Pdoc, and Generate must follow it to lay that
        ' content out into pages.
        PrintPayTypeList()
        Pdoc.Generate()

        ' The third argument is False here and True in the print handler, and this is the one
        ' argument that differs between the two paths.
        Dim pv As New PreviewNew(Pdoc, "Print Payables by Payable Type", False)
        pv.ShowDialog(Me)
        pv.Dispose()
        ' PrintPayTypeList adds a new body table on every run, so without Clear a later preview
        ' would show the earlier tables as well.
        Pdoc.Clear()

        GC.Collect()

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True

        PrDFromDate = Nothing
        PrDToDate = Nothing

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' The checks and the document build are the same as in preview. Here the viewer is created
    ''' with True and opened with the non-blocking Show.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim PrDFromDate As Date
        Dim PrDToDate As Date

        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in To Payable Invoice Date!", MsgBoxStyle.OkOnly, "TO Payable Invoice Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Payable Invoice Date!", MsgBoxStyle.OkOnly, "From Payable Invoice Date Validation")
            Exit Sub
        End If

        PrDFromDate = C1DFromDate.Value
        PrDToDate = C1DToDate.Value

        If PrDFromDate.Date > PrDToDate.Date Then
            MsgBox("Error in Payable Invoice Date Range!", MsgBoxStyle.OkOnly, "Payable Invoice Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        Cursor.Current = Cursors.WaitCursor

        PrintPayTypeList()
        Pdoc.Generate()
        Dim pv As New PreviewNew(Pdoc, "Print Payables by Payable Type", True)
        ' Show returns without waiting, so the Dispose, Clear and button re-enabling below run
        ' straight after the viewer opens.
        pv.Show(Me)
        pv.Dispose()
        Pdoc.Clear()

        GC.Collect()
        ' Focus is returned to this form after the viewer has been shown.
        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True

        PrDFromDate = Nothing
        PrDToDate = Nothing
    End Sub

    ''' <summary>
    ''' Builds rttable1 as the page header and rttable2 as the body grid, then adds rttable2 to
    ''' Pdoc.Body. iCount is the next free row of rttable2. Grouping only works because the
    ''' PAYABLE_APCODE index puts records with the same ApCode next to each other.
    ''' </summary>
    Private Sub PrintPayTypeList()
        Dim iCount As Integer = 0
        Dim sFilter As String = ""
        Dim sApCode As String = ""
        Dim sVendorPrev As String = ""
        ' Declaring (5) gives elements 0 to 5, and only 1 to 5 are used: Amount, Gst, Pst, Total
        ' and Outstand, in that order.
        Dim SubTotal(5) As Double
        Dim SumTotal(5) As Double

        sApCode = C1CApCode.Text.ToString
        sApCode = sApCode.ToString.Trim
        ' A selected code shorter than 20 characters goes through FillInSpace with a width of 20
        ' before it is used in the APCODE filter. An empty selection skips this step.
        If sApCode.ToString.Length > 0 Then
            If sApCode.ToString.Length < 20 Then
                sApCode = FillInSpace(sApCode.ToString, 20)
            End If
        End If

        Dim rttable1 As RenderTable = New RenderTable(Pdoc)
        Dim rttable2 As RenderTable = New RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        ' The company name in the header comes from the first TSysValueTable record.
        TSysValueTable.First()

        '----------------------------------------------------------
        'this adds a 3 column table to the page header
        Pdoc.PageLayout.PageHeader = rttable1
        '----------------------------------------------------------
        'set the sizing mode of the three columns
        rttable1.Cols(0).SizingMode = CType(2, TableSizingModeEnum)
        rttable1.Cols(1).SizingMode = CType(2, TableSizingModeEnum)
        rttable1.Cols(2).SizingMode = CType(2, TableSizingModeEnum)
        '----------------------------------------------------------
        'add the extra space between the header and the table
        rttable1.Style.Spacing.Bottom = "2mm"
        '----------------------------------------------------------
        'set the alignment of the cells in the columns 
        rttable1.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        rttable1.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        rttable1.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        '----------------------------------------------------------
        'Add Company Name in the header
        rttable1.Cells(0, 0).SpanCols = 3
        rttable1.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        rttable1.Cells(0, 0).Text = GetStrData(TSysValueTable, "Company").ToString.Trim
        rttable1.Cells(0, 0).Style.FontSize = 12
        rttable1.Cells(0, 0).Style.FontBold = True
        rttable1.Cells(0, 0).Style.FontUnderline = True
        '----------------------------------------------------------
        'Add "Date:" to the left
        rttable1.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        rttable1.Cells(1, 0).Style.FontSize = 10
        rttable1.Cells(1, 0).Style.FontBold = True
        '----------------------------------------------------------
        'Add Report Name:  to the center
        rttable1.Cells(1, 1).Text = "PAYABLES LIST BY PAYABLES TYPE"
        rttable1.Cells(1, 1).Style.FontSize = 10
        rttable1.Cells(1, 1).Style.FontBold = True
        '----------------------------------------------------------
        'Add "Page:1" to the header on the right
        rttable1.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        rttable1.Cells(1, 2).Style.FontSize = 10
        rttable1.Cells(1, 2).Style.FontBold = True
        '----------------------------------------------------------
        'Add period
        rttable1.Cells(2, 0).SpanCols = 3
        rttable1.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        ' The period line uses the control values that the calling button handler has already
        ' validated.
        rttable1.Cells(2, 0).Text = "From Payables Invoice Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        rttable1.Cells(2, 0).Style.FontSize = 10
        rttable1.Cells(2, 0).Style.FontBold = True
        '-------------------------------------------------------------
        iCount = 0

        'repeat the first row as the table header on each page
        rttable2.RowGroups(0, 1).PageHeader = True
        'set up some columns with predefined widths
        'scale defaults to Inches
        rttable2.Cols(0).Width = 0.9
        rttable2.Cols(1).Width = 1.1
        rttable2.Cols(2).Width = 2.4
        rttable2.Cols(3).Width = 1.0
        rttable2.Cols(4).Width = 0.9
        rttable2.Cols(5).Width = 0.9
        rttable2.Cols(6).Width = 1.0
        rttable2.Cols(7).Width = 1.0
        rttable2.Cols(8).Width = 1.4

        'this sets the table header size font and colors
        rttable2.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        rttable2.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        rttable2.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        rttable2.Rows(0).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)
        rttable2.Cells(0, 0).Text = "INV. DATE"
        rttable2.Cells(0, 1).Text = "INVOICE"
        rttable2.Cells(0, 2).Text = "DESCRIPTION"
        rttable2.Cells(0, 3).Text = "AMOUNT"
        ' The GST heading comes from GetTaxText for the To date, which is parsed from the
        ' control's text with CDate. The PST heading comes from iPstText.
        rttable2.Cells(0, 4).Text = GetTaxText("GST", CDate(C1DToDate.Text).Date).ToString.Trim
        rttable2.Cells(0, 5).Text = iPstText.ToString.Trim
        rttable2.Cells(0, 6).Text = "TOTAL"
        rttable2.Cells(0, 7).Text = "BALANCE"
        rttable2.Cells(0, 8).Text = "VENDOR"

        'Set Alignment for numbers
        rttable2.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
        rttable2.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
        rttable2.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right
        rttable2.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Right
        rttable2.Cols(7).Style.TextAlignHorz = AlignHorzEnum.Right

        ' Row 0 holds the column headings, so the first group heading goes in row 1.
        iCount = 1
        Dim D1ToDate As Date
        Dim D2FromDate As Date
        Dim MyCnt As Long = 0
        Dim VendorFiltered As Boolean = True

        MyCnt = 1
        ' The grand totals are cleared once per report, while SubTotal is cleared again at the
        ' start of each group.
        Do While MyCnt <= 5
            SumTotal(MyCnt) = 0
            MyCnt += 1
        Loop

        lblMsg.Visible = True
        lblMsg.Text = "Processing Payables Invoice List..." : lblMsg.Refresh()

        D1ToDate = CDate(C1DToDate.Value)
        D2FromDate = CDate(C1DFromDate.Value)

        ' The index has to be set before the filter and First, because the group-break test below
        ' needs records in ApCode order.
        TPayableTable.ActiveIndex = "PAYABLE_APCODE"
        If sApCode.ToString.Trim.Length > 0 Then
            ' Both date bounds are inclusive. When a type is selected, the same date filter also
            ' requires APCODE to match the prepared code.
            TPayableTable.SetFilter("(INVDATE >= '" & RetDBFromDateFormatTime(D2FromDate.Date) & "' AND INVDATE <= '" & RetDBDateFormatTime(D1ToDate.Date) & "') AND APCODE = " & PrepareStr(sApCode.ToString), True)
        Else
            TPayableTable.SetFilter("INVDATE >= '" & RetDBFromDateFormatTime(D2FromDate.Date) & "' AND INVDATE <= '" & RetDBDateFormatTime(D1ToDate.Date) & "'", True)
        End If

        TPayableTable.First()
        ' Each pass of this outer loop handles one payables-type group.
        Do While Not TPayableTable.EndOfTable
            MyCnt = 1
            Do While MyCnt <= 5
                SubTotal(MyCnt) = 0
                MyCnt += 1
            Loop
            VendorFiltered = False
            ' The current record's ApCode becomes the group key, and the inner loop compares every
            ' following record against it.
            sVendorPrev = GetStrData(TPayableTable, "ApCode").ToString()

            ' Rows are added while the ApCode still equals the group key. A change of code, or the
            ' end of the table, ends the group.
            Do While GetStrData(TPayableTable, "ApCode").ToString() = sVendorPrev.ToString And Not TPayableTable.EndOfTable
                ' The first record of a group writes a grey heading row across all nine columns.
                ' If the code is not found in TAPTypeTable, the heading stays blank.
                If VendorFiltered = False Then
                    VendorFiltered = True
                    lblMsg.Text = "Processing Payable Type: " & sVendorPrev.ToString.Trim : lblMsg.Refresh()
                    rttable2.Cells(iCount, 0).SpanCols = 9
                    sFilter = ""
                    If TAPTypeTable.Find("APCODE:" & PrepareStr(sVendorPrev.ToString), "APTYPE_APCODE", False, False) = True Then
                        sFilter = GetStrData(TAPTypeTable, "ApCode").ToString.Trim & "  " & GetStrData(TAPTypeTable, "Descript").ToString.Trim
                    End If
                    rttable2.Cells(iCount, 0).Text = sFilter.ToString()
                    rttable2.Rows(iCount).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                    rttable2.Rows(iCount).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)
                    iCount += 1
                End If

                ' An invoice with a null date gets a single space in the date cell.
                If TPayableTable.Get("InvDate").IsNull Then
                    rttable2.Cells(iCount, 0).Text = " "
                Else
                    rttable2.Cells(iCount, 0).Text = Format(TPayableTable.Get("InvDate").Value, "MMM dd, yyyy")
                End If
                rttable2.Cells(iCount, 1).Text = GetStrData(TPayableTable, "InvoiceNum").ToString.Trim
                rttable2.Cells(iCount, 2).Text = GetStrData(TPayableTable, "Descript").ToString.Trim
                rttable2.Cells(iCount, 3).Text = Format(GetDoubleData(TPayableTable, "Amount"), "$###,###,##0.00")
                rttable2.Cells(iCount, 4).Text = Format(GetDoubleData(TPayableTable, "Gst"), "$###,###,##0.00")
                rttable2.Cells(iCount, 5).Text = Format(GetDoubleData(TPayableTable, "Pst"), "$###,###,##0.00")
                rttable2.Cells(iCount, 6).Text = Format(GetDoubleData(TPayableTable, "Total"), "$###,###,##0.00")
                rttable2.Cells(iCount, 7).Text = Format(GetDoubleData(TPayableTable, "Outstand"), "$###,###,##0.00")
                rttable2.Cells(iCount, 8).Text = GetStrData(TPayableTable, "Vendor").ToString.Trim
                SubTotal(1) += GetDoubleData(TPayableTable, "Amount")
                SubTotal(2) += GetDoubleData(TPayableTable, "Gst")
                SubTotal(3) += GetDoubleData(TPayableTable, "Pst")
                SubTotal(4) += GetDoubleData(TPayableTable, "Total")
                SubTotal(5) += GetDoubleData(TPayableTable, "OutSTand")
                ' Each subtotal is rounded to cents after every record so floating-point error
                ' cannot build up. For example, 0.1 + 0.2 gives 0.30000000000000004, which rounds
                ' to 0.3.
                MyCnt = 1
                Do While MyCnt <= 5
                    SubTotal(MyCnt) = Math.Round(SubTotal(MyCnt), 2)
                    MyCnt = MyCnt + 1
                Loop
                rttable2.Rows(iCount).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                iCount += 1
                TPayableTable.Next()
            Loop

            ' A closed group takes up its heading, its records, a blank row, a totals row and a
            ' grey spacer row. A group of 2 invoices that starts at row 1 uses rows 1 to 6, and
            ' the next group starts at row 7.
            If VendorFiltered = True Then
                rttable2.Cells(iCount, 0).SpanCols = 9
                iCount += 1
                rttable2.Cells(iCount, 0).SpanCols = 3
                rttable2.Cells(iCount, 0).Text = sVendorPrev.ToString.Trim & "  TOTALS:"
                rttable2.Cells(iCount, 3).Text = Format(SubTotal(1), "$###,###,##0.00")
                rttable2.Cells(iCount, 4).Text = Format(SubTotal(2), "$###,###,##0.00")
                rttable2.Cells(iCount, 5).Text = Format(SubTotal(3), "$###,###,##0.00")
                rttable2.Cells(iCount, 6).Text = Format(SubTotal(4), "$###,###,##0.00")
                rttable2.Cells(iCount, 7).Text = Format(SubTotal(5), "$###,###,##0.00")

                rttable2.Rows(iCount).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                iCount += 1
                MyCnt = 1
                ' The group's rounded subtotals are added to the grand totals, which are rounded
                ' again so they stay at cents.
                Do While MyCnt <= 5
                    SumTotal(MyCnt) += SubTotal(MyCnt)
                    SumTotal(MyCnt) = Math.Round(SumTotal(MyCnt), 2)
                    MyCnt = MyCnt + 1
                Loop
                rttable2.Rows(iCount).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)
                iCount += 1
                VendorFiltered = False
            End If
        Loop

        ' If no records matched, the loop never ran, so only the heading row, this blank row and
        ' zero grand totals appear. The grand-total label spans two columns, while each group's
        ' totals label spans three.
        rttable2.Cells(iCount, 0).SpanCols = 9
        iCount += 1
        rttable2.Cells(iCount, 0).SpanCols = 2
        rttable2.Cells(iCount, 0).Text = " GRAND TOTALS:"
        rttable2.Cells(iCount, 3).Text = Format(SumTotal(1), "$###,###,##0.00")
        rttable2.Cells(iCount, 4).Text = Format(SumTotal(2), "$###,###,##0.00")
        rttable2.Cells(iCount, 5).Text = Format(SumTotal(3), "$###,###,##0.00")
        rttable2.Cells(iCount, 6).Text = Format(SumTotal(4), "$###,###,##0.00")
        rttable2.Cells(iCount, 7).Text = Format(SumTotal(5), "$###,###,##0.00")
        rttable2.Rows(iCount).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        iCount += 1

        '--------------------------------------
        'set the table font size and padding
        rttable2.CellStyle.FontSize = 9
        rttable2.CellStyle.Padding.All = "1mm"
        '--------------------------------------
        'Add borders
        rttable2.Style.Borders.All = New LineDef("1pt", Color.Black)
        rttable2.Style.GridLines.All = New LineDef("1pt", Color.Black)
        rttable2.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        rttable2.Style.GridLines.Vert = New LineDef("1pt", Color.Black)
        '--------------------------------------
        'add table to the document
        Pdoc.Body.Children.Add(rttable2)

        rttable2 = Nothing
        rttable1 = Nothing
        iCount = 0
        sFilter = Nothing

        sApCode = Nothing
        sVendorPrev = Nothing
        SubTotal = Nothing
        SumTotal = Nothing

        D1ToDate = Nothing
        D2FromDate = Nothing
        MyCnt = Nothing
        VendorFiltered = Nothing

        ' The progress label shown during the record walk is hidden again once the table is
        ' complete.
        lblMsg.Visible = False

        ' Removing the filter and moving back to the first record leaves TPayableTable unfiltered
        ' for the next run and for other code that reads it.
        TPayableTable.ResetFilter()
        TPayableTable.First()

        GC.Collect()
    End Sub

#End Region

End Class
