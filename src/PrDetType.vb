' Builds a landscape report of invoice detail lines within a work-date range, grouped by detail
' type with a total per type and a grand total, and shows it for preview or printing. On load the
' form fills the detail-type combo from the shared type table and sets the range to the last 30
' days. Preview and Print both check the dates, disable the buttons, call PrintPayTypeList to fill
' the shared Pdoc document, generate it, hand it to PreviewNew, and then clear it for the next
' run. PrintPayTypeList filters the shared invoice-detail table, reads it once from start to end,
' and then removes the filter.
Imports C1.C1Preview

Public Class PrDetType
    ''' <summary>
    ''' Fills the combo with one row per record of the shared type table, code first and description
    ''' second, matching the two column titles added first.
    ''' </summary>
    Private Sub LoadInvCode()

        C1CInvType.AddItemTitles("CODE;DETAIL TYPE")
        ' Reading through this index lists the types in the index's order; the same index is named
        ' again later when a heading's description is looked up.
        SysVar.TInvTypeTable.ActiveIndex = "INVTYPE_INVTYPE"
        SysVar.TInvTypeTable.First()
        Do While SysVar.TInvTypeTable.EndOfTable = False
            ' The two fields are joined with ";" so that each record fills the CODE and DETAIL
            ' TYPE columns.
            C1CInvType.AddItem(DBFOpen.GetStrData(SysVar.TInvTypeTable, "InvType").ToString() + ";" + DBFOpen.GetStrData(SysVar.TInvTypeTable, "Descript").ToString())
            SysVar.TInvTypeTable.Next()
        Loop

    End Sub
    '********************************************************************************
    'Form Closing Event
    '********************************************************************************
    Private Sub PrDetType_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Pdoc is shared by both report handlers, which only Clear it after each run, so it is
        ' disposed once, when the form closes.
        Pdoc.Dispose()
        GC.Collect()

    End Sub
    Private Sub PrDetType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Enter is turned into Tab so that it moves focus to the next control instead of acting on
        ' the current one.
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If

    End Sub
    Private Sub PrDetType_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(btnExit, "Close and Exit Print Sales by Invoice Detail Type")
        ToolTip.SetToolTip(btnPrint, "Print Sales by Invoice Detail Type directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Sales by Invoice Detail Type")
        ToolTip.SetToolTip(C1DFromDate, "Print From Job/Work Date:")
        ToolTip.SetToolTip(C1DToDate, "Print To Job/Work Date:")
        ToolTip.SetToolTip(C1CInvType, "Select Invoice Detail type to print or leave blank for all")

        ' The default range runs from 30 days before today up to today, using date parts only.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date
        LoadInvCode()
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    '**************************
    'PREVIEW LOCAL SUBROUTINE.
    '**************************
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        Dim tStartDate As Date
        Dim tEndDate As Date

        ' The To date is checked before the From date, so when both are empty only the To message
        ' appears.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Job/Work Date!", MsgBoxStyle.OkOnly, "TO Job/Work Date Validation")
            Exit Sub
        ElseIf C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Job/Work Date!", MsgBoxStyle.OkOnly, "From Job/Work Date Validation")
            Exit Sub
        End If
        tStartDate = CDate(C1DFromDate.Value)
        tEndDate = CDate(C1DToDate.Value)
        ' Only the date parts are compared, so a From date later than the To date is rejected and
        ' equal dates are allowed.
        If Date.Compare(tStartDate.Date, tEndDate.Date) > 0 Then
            MsgBox("Error in Job/Work Date Range!", MsgBoxStyle.OkOnly, "Job/Work Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        ' The buttons stay disabled while the report is built and previewed, and all three are
        ' enabled again afterwards.
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        ' The body must be filled before Generate, and Generate must run before the document is
        ' passed to the viewer.
        PrintPayTypeList()
        Pdoc.Generate()

        Dim tPTS As New PreviewNew(Pdoc, "Print Sales by Invoice Detail Type", False)
        tPTS.ShowDialog(Me)
        tPTS.Dispose()
        ' Clearing the document after the dialog closes means the next Preview or Print starts
        ' from an empty Pdoc.
        Pdoc.Clear()
        GC.Collect()

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        tStartDate = Nothing
        tEndDate = Nothing
        Cursor.Current = Cursors.Default

    End Sub


    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim tStartDate As Date
        Dim tEndDate As Date

        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Job/Work Date!", MsgBoxStyle.OkOnly, "TO Job/Work Date Validation")
            Exit Sub
        ElseIf C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Job/Work Date!", MsgBoxStyle.OkOnly, "From Job/Work Date Validation")
            Exit Sub
        End If
        tStartDate = CDate(C1DFromDate.Value)
        tEndDate = CDate(C1DToDate.Value)
        If Date.Compare(tStartDate.Date, tEndDate.Date) > 0 Then
            MsgBox("Error in Job/Work Date Range!", MsgBoxStyle.OkOnly, "Job/Work Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        Cursor.Current = Cursors.WaitCursor
        ' Follows the same build, generate and clear steps as Preview, but passes True where
        ' Preview passes False and opens the window with Show instead of ShowDialog.
        PrintPayTypeList()
        Pdoc.Generate()
        Dim tPTS As New PreviewNew(Pdoc, "Print Sales by Invoice Detail Type", True)
        tPTS.Show(Me)
        tPTS.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        tStartDate = Nothing
        tEndDate = Nothing

    End Sub
    ''' <summary>
    ''' Writes a page header and one bordered table into Pdoc; the table has a header row, then for
    ''' each detail type a shaded heading row, its detail lines, a totals row and spacing rows, and
    ''' ends with a grand-totals row.
    ''' </summary>
    Private Sub PrintPayTypeList()

        Dim tRowCnt As Integer = 0
        Dim tDescript As String = ""
        Dim tInvType As String = ""
        Dim tDetText As String = ""
        ' Slots 1 to 5 hold Qty, Each, Price, Cost and Price minus Cost; slot 0 is never used.
        Dim TotalQty(5) As Double
        Dim GrandQty(5) As Double

        tInvType = C1CInvType.Text.ToString : tInvType = tInvType.ToString.Trim()
        ' A code of 1 to 19 characters is passed to SysFunc.FillInSpace with width 20 before it is
        ' used in the DETTYPE filter; a blank code or one of 20 or more characters is left as it
        ' is.
        If (tInvType.ToString.Length > 0 AndAlso tInvType.ToString.Length < 20) Then tInvType = SysFunc.FillInSpace(tInvType.ToString, 20)

        ' hRtb becomes the page header repeated on every page; hTable holds the report body.
        Dim hRtb As New C1.C1Preview.RenderTable(Pdoc)
        Dim hTable As New C1.C1Preview.RenderTable(Pdoc)
        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        ' Moves to the first system-value record so that the Company field can be read for the
        ' title.
        SysVar.TSysValueTable.First()
        Pdoc.PageLayout.PageHeader = hRtb
        hRtb.Cols(0).SizingMode = TableSizingModeEnum.Auto
        hRtb.Cols(1).SizingMode = TableSizingModeEnum.Auto
        hRtb.Cols(2).SizingMode = TableSizingModeEnum.Auto
        hRtb.Style.Spacing.Bottom = "2mm"
        hRtb.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        hRtb.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        hRtb.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        ' Rows 0 and 2 span all three header columns; row 1 holds date, title and page number in
        ' the left, center and right columns.
        hRtb.Cells(0, 0).SpanCols = 3
        hRtb.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        hRtb.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        hRtb.Cells(0, 0).Style.FontSize = 12
        hRtb.Cells(0, 0).Style.FontBold = True
        hRtb.Cells(0, 0).Style.FontUnderline = True

        hRtb.Cells(1, 0).Text = "Date: " + Format(Now.Date, "MMM dd, yyyy")
        hRtb.Cells(1, 0).Style.FontSize = 10
        hRtb.Cells(1, 0).Style.FontBold = True

        hRtb.Cells(1, 1).Text = "SALES DETAIL LIST BY INVOICE DETAIL TYPE"
        hRtb.Cells(1, 1).Style.FontSize = 10
        hRtb.Cells(1, 1).Style.FontBold = True

        ' [PageNo] and [PageCount] are tags that C1Preview fills in for each page when the
        ' document is generated.
        hRtb.Cells(1, 2).Text = "Page: " & "[PageNo] of  [PageCount]"
        hRtb.Cells(1, 2).Style.FontSize = 10
        hRtb.Cells(1, 2).Style.FontBold = True

        hRtb.Cells(2, 0).SpanCols = 3
        hRtb.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        hRtb.Cells(2, 0).Text = "From Work/Job Date: " + Format(C1DFromDate.Value, "MMM dd, yyyy") + " TO: " + Format(C1DToDate.Value, "MMM dd, yyyy")
        hRtb.Cells(2, 0).Style.FontSize = 10
        hRtb.Cells(2, 0).Style.FontBold = True


        tRowCnt = 0
        ' Marks table row 0 as a header, so the column titles are repeated at the top of each
        ' page.
        hTable.RowGroups(0, 1).PageHeader = True

        ' Nine fixed column widths, adding up to 10.6, one for each column header set below.
        hTable.Cols(0).Width = 0.9
        hTable.Cols(1).Width = 1.0
        hTable.Cols(2).Width = 2.4
        hTable.Cols(3).Width = 1.2
        hTable.Cols(4).Width = 0.9
        hTable.Cols(5).Width = 0.9
        hTable.Cols(6).Width = 1.1
        hTable.Cols(7).Width = 1.1
        hTable.Cols(8).Width = 1.1

        hTable.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        hTable.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        hTable.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        hTable.Rows(0).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)

        hTable.Cells(0, 0).Text = "DATE" : hTable.Cells(0, 1).Text = "INVOICE" : hTable.Cells(0, 2).Text = "DESCRIPTION"
        hTable.Cells(0, 3).Text = "KEY/ITEM #" : hTable.Cells(0, 4).Text = "QTY/HRS" : hTable.Cells(0, 5).Text = "EACH"
        hTable.Cells(0, 6).Text = "AMOUNT" : hTable.Cells(0, 7).Text = "COST" : hTable.Cells(0, 8).Text = "DIFFERENCE"

        hTable.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
        hTable.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right
        hTable.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Right
        hTable.Cols(7).Style.TextAlignHorz = AlignHorzEnum.Right
        hTable.Cols(8).Style.TextAlignHorz = AlignHorzEnum.Right
        ' Data rows start at row 1 because row 0 holds the column titles.
        tRowCnt = 1
        Dim StartDate As Date
        Dim EndDate As Date
        Dim tLoop As Integer = 0
        Dim tNewType As Boolean = True

        Dim tCostDiff As Double = 0.0

        ' Only slots 1 to 5 of the grand totals are cleared, since slot 0 is never read.
        tLoop = 1
        Do
            GrandQty(tLoop) = 0
            tLoop += 1
        Loop While tLoop <= 5
        lblMsg.Visible = True : lblMsg.Text = "Processing Payables Invoice List..." : lblMsg.Refresh()

        ' StartDate holds the To date and EndDate the From date, so in the filters EndDate is the
        ' lower bound and StartDate the upper bound, both inclusive.
        StartDate = C1DToDate.Value
        EndDate = C1DFromDate.Value
        SysVar.TInvDetTable.ActiveIndex = "INVDET_DETTYPE"
        ' With a type chosen the filter also matches DETTYPE; with none, every type in the range
        ' is included. Voided lines are always excluded.
        If (tInvType.ToString.Trim.Length > 0) Then
            SysVar.TInvDetTable.SetFilter("DETTYPE = " + SysFunc.PrepareStr(tInvType.ToString) + " AND (WORKDATE >= '" + SysFunc.RetDBFromDateFormatTime(EndDate.Date) + "' AND WORKDATE <= '" + SysFunc.RetDBDateFormatTime(StartDate.Date) + "') AND Void = False", True)
        Else
            SysVar.TInvDetTable.SetFilter("WORKDATE >= '" + SysFunc.RetDBFromDateFormatTime(EndDate.Date) + "' AND WORKDATE <= '" + SysFunc.RetDBDateFormatTime(StartDate.Date) + "' AND Void = False", True)
        End If
        SysVar.TInvDetTable.First()
        ' Each pass of the outer loop handles one group of adjacent rows with the same DetType;
        ' grouping relies on the DETTYPE index keeping equal types together.
        Do While SysVar.TInvDetTable.EndOfTable = False
            ' Clears the type totals before a new group starts.
            tLoop = 1
            Do
                TotalQty(tLoop) = 0 : tLoop += 1
            Loop While tLoop <= 5
            tNewType = False
            tDetText = DBFOpen.GetStrData(SysVar.TInvDetTable, "DetType").ToString()
            ' Stays in the group while DetType matches the first row's value and the table has not
            ' ended.
            Do While (DBFOpen.GetStrData(SysVar.TInvDetTable, "DetType").ToString() = tDetText.ToString() And SysVar.TInvDetTable.EndOfTable = False)
                ' On the group's first row a heading row spanning all nine columns is written
                ' before the detail line.
                If tNewType = False Then
                    tNewType = True
                    lblMsg.Text = "Processing Payable Type: " + tDetText.ToString.Trim() : lblMsg.Refresh()
                    hTable.Cells(tRowCnt, 0).SpanCols = 9
                    tDescript = ""
                    ' If the type is found, the heading reads code, two spaces, then description;
                    ' if not, the heading row is left empty.
                    If SysVar.TInvTypeTable.Find("INVTYPE:" + SysFunc.PrepareStr(tDetText.ToString), "INVTYPE_INVTYPE", False, False) Then
                        tDescript = DBFOpen.GetStrData(SysVar.TInvTypeTable, "InvType").ToString().Trim() + "  " + DBFOpen.GetStrData(SysVar.TInvTypeTable, "Descript").ToString().Trim()
                    End If
                    hTable.Cells(tRowCnt, 0).Text = tDescript.ToString.Trim()
                    hTable.Rows(tRowCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                    hTable.Rows(tRowCnt).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225) : tRowCnt += 1

                End If

                ''''Start Date
                If SysVar.TInvDetTable.Get("WorkDate").IsNull Then
                    hTable.Cells(tRowCnt, 0).Text = " "
                Else
                    ' An empty WorkDate shows as a single space so that the cell still has text.
                    hTable.Cells(tRowCnt, 0).Text = Format(SysVar.TInvDetTable.Get("WorkDate").Value, "MMM dd, yyyy")
                End If

                ''''Invoice
                hTable.Cells(tRowCnt, 1).Text = DBFOpen.GetInt64Data(SysVar.TInvDetTable, "Invoice")

                ''''Descript
                hTable.Cells(tRowCnt, 2).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "Descript").ToString().Trim()
                ''''Key/Item#
                hTable.Cells(tRowCnt, 3).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "KeyPo").ToString().Trim()
                ''''Qty/HOurs
                hTable.Cells(tRowCnt, 4).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Qty"), "###,##0.00")
                ''''Each Label
                hTable.Cells(tRowCnt, 5).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Each"), "$###,###,##0.00")
                ''''Price Total/Net Amount
                hTable.Cells(tRowCnt, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Price"), "$###,###,##0.00")
                ''''Cost Total 
                hTable.Cells(tRowCnt, 7).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Cost"), "$###,###,##0.00")

                ''''Cost Difference
                tCostDiff = DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Price") - DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Cost")
                ' For example, Price 120.00 and Cost 85.50 give 34.50, formatted as $34.50; a cost
                ' above the price gives a negative difference.
                hTable.Cells(tRowCnt, 8).Text = Format(tCostDiff, "$###,###,##0.00")

                '''Accumulate
                TotalQty(1) = TotalQty(1) + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Qty")
                TotalQty(2) = TotalQty(2) + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Each")
                TotalQty(3) = TotalQty(3) + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Price")
                TotalQty(4) = TotalQty(4) + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Cost")
                TotalQty(5) = TotalQty(5) + tCostDiff

                ' Each running total is rounded to two decimals after every line, so float error
                ' does not build up over a long group.
                tLoop = 1
                Do
                    TotalQty(tLoop) = Math.Round(TotalQty(tLoop), 2) : tLoop += 1
                Loop While tLoop <= 5
                hTable.Rows(tRowCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                tRowCnt += 1
                SysVar.TInvDetTable.Next()
            Loop
            ' tNewType is set only when the group wrote at least one line, so a totals block
            ' appears only after lines were written.
            If tNewType = True Then
                ' A blank nine-column spacer row comes first, then the totals row with a label
                ' spanning three columns; it prints slots 1, 3, 4 and 5.
                hTable.Cells(tRowCnt, 0).SpanCols = 9 : tRowCnt += 1
                hTable.Cells(tRowCnt, 0).SpanCols = 3 : hTable.Cells(tRowCnt, 0).Text = tDetText.ToString.Trim() + "  TOTALS:"

                hTable.Cells(tRowCnt, 4).Text = Format(TotalQty(1), "###,###,##0.00")
                hTable.Cells(tRowCnt, 6).Text = Format(TotalQty(3), "$###,###,##0.00") '*****Price Total
                hTable.Cells(tRowCnt, 7).Text = Format(TotalQty(4), "$###,###,##0.00") '*****Cost Total
                hTable.Cells(tRowCnt, 8).Text = Format(TotalQty(5), "$###,###,##0.00") '*****Cost Difference

                hTable.Rows(tRowCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold) : tRowCnt += 1
                tLoop = 1
                Do
                    ' Each type total is added into the grand total and rounded again to two
                    ' decimals.
                    GrandQty(tLoop) = GrandQty(tLoop) + TotalQty(tLoop)
                    GrandQty(tLoop) = Math.Round(GrandQty(tLoop), 2) : tLoop += 1
                Loop While tLoop <= 5
                ' Writes one empty shaded row to separate this group from the next.
                hTable.Rows(tRowCnt).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225) : tRowCnt += 1
                tNewType = False

            End If
        Loop

        ' The grand-totals block is written even when the filter matched nothing, and then shows
        ' all zeros.
        hTable.Cells(tRowCnt, 0).SpanCols = 9 : tRowCnt += 1
        hTable.Cells(tRowCnt, 0).SpanCols = 2 : hTable.Cells(tRowCnt, 0).Text = " GRAND TOTALS:"
        hTable.Cells(tRowCnt, 4).Text = Format(GrandQty(1), "###,###,##0.00")
        hTable.Cells(tRowCnt, 6).Text = Format(GrandQty(3), "$###,###,##0.00")
        hTable.Cells(tRowCnt, 7).Text = Format(GrandQty(4), "$###,###,##0.00")
        hTable.Cells(tRowCnt, 8).Text = Format(GrandQty(5), "$###,###,##0.00")

        hTable.Rows(tRowCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold) : tRowCnt += 1

        ' Body font size and cell padding apply to every cell of the table.
        hTable.CellStyle.FontSize = 9  '**Main Body of The Report
        hTable.CellStyle.Padding.All = "1mm"


        hTable.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        hTable.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        hTable.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        hTable.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)

        ' The table is added to the body only after all rows are filled.
        Pdoc.Body.Children.Add(hTable)

        hTable = Nothing : hRtb = Nothing : tRowCnt = 0 : tDescript = Nothing : tInvType = Nothing
        tDetText = Nothing : TotalQty = Nothing : GrandQty = Nothing
        StartDate = Nothing : EndDate = Nothing : tLoop = 0 : tNewType = False : tCostDiff = 0
        ' Removing the filter and moving back to the first record lets other users of the shared
        ' table see all its rows again.
        lblMsg.Visible = False : SysVar.TInvDetTable.ResetFilter() : SysVar.TInvDetTable.First() : GC.Collect()

    End Sub

End Class
