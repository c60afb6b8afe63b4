' Builds a landscape report of payable invoices with status DUE whose due date falls in a chosen
' range, for one vendor or for all vendors. The report is grouped by vendor, with vendor subtotals
' and grand totals. The Preview and Print handlers check the dates and disable the buttons, then
' call PrintPayInvList to fill the form's shared Pdoc, call Generate, and hand the document to
' PreviewNew. Afterwards they clear Pdoc, so the next run starts from an empty body.
' PrintPayInvList sets a filter on the shared SysVar payable table and resets it before returning,
' and LookVendor passes the chosen code back through SysVar.iStrData.
Imports System.IO
Imports System.ComponentModel
Imports C1.C1Preview
Public Class PrPayDue
#Region "Form Setup Module"

    ''' <summary>
    ''' Blanks the shared SysVar.iStrData before opening the lookup, so a value left by an earlier
    ''' lookup cannot reach the text box. Only an OK result copies it into txtVendor; a cancelled
    ''' lookup leaves the current code untouched.
    ''' </summary>
    Private Sub LookVendor()
        ' To search / look for Vendor Code or Name
        SysVar.iStrData = " "
        Dim LookupVend As LookVend = New LookVend(Me.txtVendor.Text.ToString)
        If LookupVend.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txtVendor.Text = SysVar.iStrData.ToString
        End If
        ' ShowDialog does not dispose the form it shows, so the lookup is disposed here on every
        ' path.
        LookupVend.Dispose()
    End Sub

    ''' <summary>
    ''' Pdoc is reused by every preview and print run and only cleared between them, so it is
    ''' disposed only when the form closes.
    ''' </summary>
    Private Sub PrPayDue_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Pdoc.Dispose()
        System.GC.Collect()
    End Sub

    Private Sub PrPayDue_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            ' Marking the key handled stops the default Enter action, and the sent Tab moves focus
            ' to the next control instead.
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
#End Region
#Region "Form Load"
    Private Sub PrPayDue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.btnExit, "Close and Exit Print Outstanding Payable List")
        ToolTip.SetToolTip(Me.btnPrint, "Print Outstanding Payables List directly to Printer")
        ToolTip.SetToolTip(Me.btnPreview, "Preview Outstanding Payables List")

        ToolTip.SetToolTip(Me.C1DFromDate, "Print From Payable Due Date")
        ToolTip.SetToolTip(Me.C1DToDate, "Print To Payable Due Date")
        ToolTip.SetToolTip(Me.txtVendor, "Enter Vendor Code - Press F5 or Double Click to Search / Browse Vendor File")

        txtVendor.Clear()

        ' The default range runs from 30 days before today through today. The To date is today's
        ' date with no time part.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date
        Cursor.Current = Cursors.Default
    End Sub
#End Region
#Region "Close and Exit Module"
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
#End Region
#Region "Preview Payables List Module"
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim FromDate, ToDate As Date
        ' The To date is checked first, then the From date, then the order of the two. Only From
        ' later than To is rejected, so a one-day range with equal dates is allowed, and comparing
        ' .Date ignores any time part.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Payables Due Date!", MsgBoxStyle.OkOnly, "TO Payable Due Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Payable Due Date!", MsgBoxStyle.OkOnly, "From Payable Due Date Validation")
            Exit Sub
        End If
        FromDate = C1DFromDate.Value
        ToDate = C1DToDate.Value
        If FromDate.Date > ToDate.Date Then
            MsgBox("Error in Payable Due Date Range!", MsgBoxStyle.OkOnly, "Payable Due Date Range Validation")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        ' The buttons stay disabled while the report is built, so a second click cannot start
        ' another build into the same shared Pdoc.
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        ' PrintPayInvList only adds tables to Pdoc. Generate must follow it to lay out the pages
        ' before the document can be shown.
        PrintPayInvList()
        Pdoc.Generate()
        ' preview document
        Dim PrevDlg As New PreviewNew(Pdoc, "Print Outstanding Paybles list by Due Date", False)
        PrevDlg.ShowDialog(Me)
        PrevDlg.Dispose()

        ' Without Clear, the next run would add a second detail table to the body that already
        ' holds this one.
        Pdoc.Clear()
        System.GC.Collect()
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True

        FromDate = Nothing
        ToDate = Nothing
        Cursor.Current = Cursors.Default

    End Sub
#End Region
#Region "Direct Print Payables List Module"
    ''' <summary>
    ''' Same validation and build sequence as the preview handler. This path passes True to
    ''' PreviewNew and shows the form with Show instead of ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim FromDate, ToDate As Date
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Payables Due Date!", MsgBoxStyle.OkOnly, "TO Payable Due Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Payable Due Date!", MsgBoxStyle.OkOnly, "From Payable Due Date Validation")
            Exit Sub
        End If
        FromDate = C1DFromDate.Value
        ToDate = C1DToDate.Value
        If FromDate.Date > ToDate.Date Then
            MsgBox("Error in Payable Due Date Range!", MsgBoxStyle.OkOnly, "Payable Due Date Range Validation")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        Cursor.Current = Cursors.WaitCursor

        PrintPayInvList()

        Pdoc.Generate()
        ' print document
        Dim PrevDlg As New PreviewNew(Pdoc, "Print Outstanding Payables List by Due Date", True)

        ' Show returns at once, unlike the preview path's ShowDialog, and the dialog is disposed
        ' right after.
        PrevDlg.Show(Me)
        PrevDlg.Dispose()

        Pdoc.Clear()
        System.GC.Collect()
        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True

        FromDate = Nothing
        ToDate = Nothing

    End Sub
#End Region
#Region "Control Fields Module"
    ' Vendor Code Selection Code
    Private Sub txtVendor_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVendor.DoubleClick
        LookVendor()
    End Sub
    Private Sub txtVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F5 Then
            e.Handled = True
            LookVendor()
        End If
    End Sub
    ''' <summary>
    ''' The code is uppercased and trimmed, then padded to 20 characters to match the width used for
    ''' the vendor key lookup. Codes of 20 or more characters are used as they are. Blank input
    ''' skips the lookup and leaves the name label empty, which makes the report cover all vendors.
    ''' </summary>
    Private Sub txtVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor.Validating
        Dim TmpStr As String = ""
        TmpStr = txtVendor.Text.ToString.ToUpper.Trim
        Me.lblVendName.ResetText()
        If TmpStr.ToString.Length > 0 Then
            If TmpStr.ToString.Length < 20 Then
                TmpStr = SysFunc.FillInSpace(TmpStr.ToString, 20)
            End If
            ' Shows the Name of Vendor Requsted. If Vendor Code not found display error message and clean Code text field.
            If SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(TmpStr.ToString), "VENDOR_VENDOR", False, False) Then
                lblVendName.Text = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim
            Else
                MsgBox("Vendor Code NOT on File.", MsgBoxStyle.Critical, "Vendor Code Validation")
                txtVendor.Clear()
                ' Cancelling keeps focus in the text box after the unknown code has been cleared.
                e.Cancel = True
            End If
        End If
        TmpStr = Nothing
    End Sub
#End Region
#Region "Generate Outstanding Payables List Module"
    ''' <summary>
    ''' Fills Pdoc with a page header table and one detail table of payable records, read from the
    ''' filtered payable table. Records are grouped by a control break on Vendor: a vendor heading
    ''' row, invoice rows, a totals row and a gray spacer row per group, then one grand totals row.
    ''' Only consecutive records with the same Vendor join a group, so a vendor's records make one
    ''' group only if the active index keeps them adjacent.
    ''' </summary>
    Private Sub PrintPayInvList()
        Dim iRowCtr As Integer = 0
        Dim TmpFullVendStr As String = ""
        Dim TmpVendStr As String = ""
        Dim VendStr As String = ""
        ' Each array is declared with upper bound 5, so indices 0 to 5 exist. Only 1 to 5 are
        ' used: 1 Amount, 2 Gst, 3 Pst, 4 Total, 5 Outstand.
        Dim aVndSubTot(5), gVndSubTot(5) As Double
        ' Vendor Code
        TmpVendStr = txtVendor.Text.ToString.Trim
        ' The code is padded to 20 characters, as in txtVendor_Validating, so it compares against
        ' the stored Vendor field in the filter below. It is trimmed but not uppercased here.
        If TmpVendStr.ToString.Length > 0 Then
            If TmpVendStr.ToString.Length < 20 Then
                TmpVendStr = SysFunc.FillInSpace(TmpVendStr.ToString, 20)
            End If
        End If
        ' Setup Parameters to Generate Outstanding Payables List into a Report
        Dim tblHeader As New RenderTable(Pdoc)
        Dim tblDetail As New RenderTable(Pdoc)
        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        ' Positions the system value table on its first record, so the Company text in the header
        ' is read from it.
        SysVar.TSysValueTable.First()

        Pdoc.PageLayout.PageHeader = tblHeader
        tblHeader.Cols(0).SizingMode = TableSizingModeEnum.Auto
        tblHeader.Cols(1).SizingMode = TableSizingModeEnum.Auto
        tblHeader.Cols(2).SizingMode = TableSizingModeEnum.Auto
        tblHeader.Style.Spacing.Bottom = "2mm"
        tblHeader.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        tblHeader.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        tblHeader.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        ' Header row 0 holds the company name across all three columns. Row 1 holds the print date
        ' (left), the title (center) and the page number (right). Row 2 holds the selected due
        ' date range across all three columns.
        tblHeader.Cells(0, 0).SpanCols = 3
        tblHeader.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        tblHeader.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim()
        tblHeader.Cells(0, 0).Style.FontSize = 12
        tblHeader.Cells(0, 0).Style.FontBold = True
        tblHeader.Cells(0, 0).Style.FontUnderline = True
        tblHeader.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        tblHeader.Cells(1, 0).Style.FontSize = 10
        tblHeader.Cells(1, 0).Style.FontBold = True

        tblHeader.Cells(1, 1).Text = "OUTSTANDING PAYABLES LIST BY DUE DATE"
        tblHeader.Cells(1, 1).Style.FontSize = 10
        tblHeader.Cells(1, 1).Style.FontBold = True


        ' [PageNo] and [PageCount] are C1 preview tags that are replaced with real numbers when
        ' Pdoc.Generate lays out the pages.
        tblHeader.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"

        tblHeader.Cells(1, 2).Style.FontSize = 10
        tblHeader.Cells(1, 2).Style.FontBold = True

        tblHeader.Cells(2, 0).SpanCols = 3
        tblHeader.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        tblHeader.Cells(2, 0).Text = "FROM Payables Due Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        tblHeader.Cells(2, 0).Style.FontSize = 10
        tblHeader.Cells(2, 0).Style.FontBold = True

        iRowCtr = 0
        ' Marks detail row 0, the column titles, as a header that repeats at the top of every
        ' page.
        tblDetail.RowGroups(0, 1).PageHeader = True
        tblDetail.Cells(0, 0).Text = "DUE DATE"
        tblDetail.Cells(0, 1).Text = "INVOICE"
        tblDetail.Cells(0, 2).Text = "DESCRIPTION"
        tblDetail.Cells(0, 3).Text = "AMOUNT"
        ' The GST column title comes from SysFunc.GetTaxText for the To date. The date is parsed
        ' from the control's displayed text with CDate.
        tblDetail.Cells(0, 4).Text = SysFunc.GetTaxText("GST", CDate(C1DToDate.Text).Date).ToString.Trim
        tblDetail.Cells(0, 5).Text = SysVar.iPstText.ToString.Trim
        tblDetail.Cells(0, 6).Text = "TOTAL"
        tblDetail.Cells(0, 7).Text = "BALANCE"
        tblDetail.Cells(0, 8).Text = "INV. DATE"
        tblDetail.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        tblDetail.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        tblDetail.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        tblDetail.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        tblDetail.Cols(0).Width = 0.9
        tblDetail.Cols(1).Width = 1.2
        tblDetail.Cols(2).Width = 2.8
        tblDetail.Cols(3).Width = 1.0
        tblDetail.Cols(4).Width = 0.9
        tblDetail.Cols(5).Width = 0.9
        tblDetail.Cols(6).Width = 1.0
        tblDetail.Cols(7).Width = 1.0
        tblDetail.Cols(8).Width = 0.9
        tblDetail.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
        tblDetail.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
        tblDetail.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right
        tblDetail.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Right
        tblDetail.Cols(7).Style.TextAlignHorz = AlignHorzEnum.Right
        ' Row 0 holds the column titles, so data starts at row 1. From here on, iRowCtr always
        ' points at the next free row.
        iRowCtr = 1

        Dim FromDate, ToDate As Date
        Dim i As Integer = 0
        Dim VendTotPrint As Boolean = True
        For i = 1 To 5
            gVndSubTot(i) = 0
        Next i

        lblMsg.Visible = True
        lblMsg.Text = "Processing Payable Invoice List..."
        lblMsg.Refresh()

        ToDate = C1DToDate.Value
        FromDate = C1DFromDate.Value
        SysVar.TPayableTable.ActiveIndex = "PAYABLE_DUEDATE"
        If TmpVendStr.ToString.Trim.Length > 0 Then
            ' With a vendor, the filter adds VENDOR to the due date range and the STATUS test.
            ' STATUS is compared with 'DUE ' including its trailing space. The From and To dates
            ' are formatted by two different SysFunc helpers.
            SysVar.TPayableTable.SetFilter("(DUEDATE >= '" & SysFunc.RetDBFromDateFormatTime(FromDate.Date) & "' AND DUEDATE <= '" & SysFunc.RetDBDateFormatTime(ToDate.Date) & "') AND VENDOR = " & SysFunc.PrepareStr(TmpVendStr.ToString) & " AND STATUS = 'DUE '", True)
        Else
            SysVar.TPayableTable.SetFilter("DUEDATE >= '" & SysFunc.RetDBFromDateFormatTime(FromDate.Date) & "' AND DUEDATE <= '" & SysFunc.RetDBDateFormatTime(ToDate.Date) & "' AND STATUS = 'DUE '", True)
        End If
        SysVar.TPayableTable.First()
        ' Each pass of the outer loop handles one vendor group. The inner loop consumes records
        ' while Vendor equals the value read at the start of the group, so the first record with a
        ' different vendor starts the next pass.
        Do While Not SysVar.TPayableTable.EndOfTable
            For i = 1 To 5
                aVndSubTot(i) = 0
            Next i
            VendTotPrint = False
            VendStr = DBFOpen.GetStrData(SysVar.TPayableTable, "Vendor").ToString()

            Do While (DBFOpen.GetStrData(SysVar.TPayableTable, "Vendor").ToString() = VendStr.ToString) And Not SysVar.TPayableTable.EndOfTable

                ' VendTotPrint is false only before the first record of a group, so the heading
                ' row is written once per group. The heading shows the name followed by the code,
                ' or stays blank if the vendor is missing from the vendor table.
                If Not VendTotPrint Then
                    VendTotPrint = True
                    lblMsg.Text = "Processing Vendor: " & VendStr.ToString.Trim
                    lblMsg.Refresh()
                    tblDetail.Rows(iRowCtr).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                    tblDetail.Rows(iRowCtr).Style.BackColor = Color.FromArgb(225, 225, 225)
                    tblDetail.Cells(iRowCtr, 0).SpanCols = 9
                    TmpFullVendStr = ""
                    If SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(VendStr.ToString), "VENDOR_VENDOR", False, False) Then
                        TmpFullVendStr = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim & "  " & VendStr.ToString.Trim
                    End If
                    tblDetail.Cells(iRowCtr, 0).Text = TmpFullVendStr.ToString
                    tblDetail.Rows(iRowCtr).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                    tblDetail.Rows(iRowCtr).Style.BackColor = Color.FromArgb(225, 225, 225)
                    iRowCtr = iRowCtr + 1
                End If
                ' A null due date or invoice date prints as a single space, not an empty or
                ' formatted value.
                If SysVar.TPayableTable.Get("DueDate").IsNull Then
                    tblDetail.Cells(iRowCtr, 0).Text = " "
                Else
                    tblDetail.Cells(iRowCtr, 0).Text = Format(SysVar.TPayableTable.Get("DueDate").Value, "MMM dd, yyyy")
                End If
                tblDetail.Cells(iRowCtr, 1).Text = DBFOpen.GetStrData(SysVar.TPayableTable, "InvoiceNum").ToString.Trim
                tblDetail.Cells(iRowCtr, 2).Text = DBFOpen.GetStrData(SysVar.TPayableTable, "Descript").ToString.Trim
                tblDetail.Cells(iRowCtr, 3).Text = Format(DBFOpen.GetDoubleData(SysVar.TPayableTable, "Amount"), "$###,###,##0.00")
                tblDetail.Cells(iRowCtr, 4).Text = Format(DBFOpen.GetDoubleData(SysVar.TPayableTable, "Gst"), "$###,###,##0.00")
                tblDetail.Cells(iRowCtr, 5).Text = Format(DBFOpen.GetDoubleData(SysVar.TPayableTable, "Pst"), "$###,###,##0.00")
                tblDetail.Cells(iRowCtr, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total"), "$###,###,##0.00")
                tblDetail.Cells(iRowCtr, 7).Text = Format(DBFOpen.GetDoubleData(SysVar.TPayableTable, "Outstand"), "$###,###,##0.00")
                If SysVar.TPayableTable.Get("InvDate").IsNull Then
                    tblDetail.Cells(iRowCtr, 8).Text = " "
                Else
                    tblDetail.Cells(iRowCtr, 8).Text = Format(SysVar.TPayableTable.Get("InvDate").Value, "MMM dd, yyyy")
                End If

                ' Totals are rounded to 2 decimals after every record, so they stay in whole
                ' cents. For example, 0.10 plus 0.20 gives 0.30000000000000004 in Double and is
                ' rounded back to 0.3, printed as $0.30.
                aVndSubTot(1) = aVndSubTot(1) + DBFOpen.GetDoubleData(SysVar.TPayableTable, "Amount")
                aVndSubTot(2) = aVndSubTot(2) + DBFOpen.GetDoubleData(SysVar.TPayableTable, "Gst")
                aVndSubTot(3) = aVndSubTot(3) + DBFOpen.GetDoubleData(SysVar.TPayableTable, "Pst")
                aVndSubTot(4) = aVndSubTot(4) + DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total")
                aVndSubTot(5) = aVndSubTot(5) + DBFOpen.GetDoubleData(SysVar.TPayableTable, "OutSTand")
                For i = 1 To 5
                    aVndSubTot(i) = Math.Round(aVndSubTot(i), 2)
                Next i

                tblDetail.Rows(iRowCtr).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                iRowCtr = iRowCtr + 1
                SysVar.TPayableTable.Next()
            Loop
            ' The group's rows are a blank row spanning all 9 columns, then the totals row with
            ' its label spanning columns 0 to 1 and the sums in columns 3 to 7. For example,
            ' amounts 100.00 and 50.25 give aVndSubTot(1) = 150.25, printed as $150.25.
            If VendTotPrint Then
                tblDetail.Cells(iRowCtr, 0).SpanCols = 9
                iRowCtr = iRowCtr + 1
                tblDetail.Cells(iRowCtr, 0).SpanCols = 2
                tblDetail.Cells(iRowCtr, 0).Text = " VENDOR TOTALS:"
                tblDetail.Cells(iRowCtr, 3).Text = Format(aVndSubTot(1), "$###,###,##0.00")
                tblDetail.Cells(iRowCtr, 4).Text = Format(aVndSubTot(2), "$###,###,##0.00")
                tblDetail.Cells(iRowCtr, 5).Text = Format(aVndSubTot(3), "$###,###,##0.00")
                tblDetail.Cells(iRowCtr, 6).Text = Format(aVndSubTot(4), "$###,###,##0.00")
                tblDetail.Cells(iRowCtr, 7).Text = Format(aVndSubTot(5), "$###,###,##0.00")
                tblDetail.Rows(iRowCtr).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                iRowCtr = iRowCtr + 1
                ' Each rounded group subtotal is added into the grand totals, and the grand totals
                ' are rounded again to 2 decimals.
                For i = 1 To 5
                    gVndSubTot(i) = gVndSubTot(i) + aVndSubTot(i)
                    gVndSubTot(i) = Math.Round(gVndSubTot(i), 2)
                Next i
                ' Only the back color is set on this row, so it prints as an empty gray separator
                ' before the next vendor.
                tblDetail.Rows(iRowCtr).Style.BackColor = Color.FromArgb(225, 225, 225)
                iRowCtr = iRowCtr + 1
                VendTotPrint = False
            End If
            ' With one vendor selected, the filter already passes only that vendor, so processing
            ' stops after the first group.
            If TmpVendStr.ToString.Trim.Length > 0 Then
                Exit Do
            End If
        Loop
        ' The grand totals row is written even when no record passed the filter, and then shows
        ' $0.00 in every column.
        tblDetail.Cells(iRowCtr, 0).SpanCols = 9
        iRowCtr = iRowCtr + 1
        tblDetail.Cells(iRowCtr, 0).SpanCols = 2
        tblDetail.Cells(iRowCtr, 0).Text = " GRAND TOTALS:"
        tblDetail.Cells(iRowCtr, 3).Text = Format(gVndSubTot(1), "$###,###,##0.00")
        tblDetail.Cells(iRowCtr, 4).Text = Format(gVndSubTot(2), "$###,###,##0.00")
        tblDetail.Cells(iRowCtr, 5).Text = Format(gVndSubTot(3), "$###,###,##0.00")
        tblDetail.Cells(iRowCtr, 6).Text = Format(gVndSubTot(4), "$###,###,##0.00")
        tblDetail.Cells(iRowCtr, 7).Text = Format(gVndSubTot(5), "$###,###,##0.00")
        tblDetail.Rows(iRowCtr).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        iRowCtr = iRowCtr + 1

        ' These table styles are set after the rows are filled and apply to the whole detail
        ' table, borders and grid lines included.
        tblDetail.CellStyle.FontSize = 9
        tblDetail.CellStyle.Padding.All = "1mm"
        tblDetail.Style.Borders.All = New LineDef("1pt", Color.Black)
        tblDetail.Style.GridLines.All = New LineDef("1pt", Color.Black)
        tblDetail.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        tblDetail.Style.GridLines.Vert = New LineDef("1pt", Color.Black)
        ' Adding the table to Body makes it part of Pdoc, so the local reference can be dropped.
        ' Pdoc.Clear in the caller removes it again.
        Pdoc.Body.Children.Add(tblDetail)
        tblDetail = Nothing
        tblHeader = Nothing
        iRowCtr = 0
        TmpFullVendStr = Nothing
        TmpVendStr = Nothing
        VendStr = Nothing
        aVndSubTot = Nothing
        gVndSubTot = Nothing

        FromDate = Nothing
        ToDate = Nothing
        i = Nothing
        VendTotPrint = Nothing

        lblMsg.Visible = False
        ' reset the filtering that was done earlier
        SysVar.TPayableTable.ResetFilter()
        SysVar.TPayableTable.First()
        System.GC.Collect()

    End Sub
#End Region

End Class
