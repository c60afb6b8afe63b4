' Builds and shows a landscape report of closed, non-void invoices within a date range. The report
' can be limited to one customer and can include bad-debt invoices. Preview and Print both check
' the dates, call PrintInvoiceDetail to fill the shared Pdoc document, generate it and hand it to
' PreviewNew, then clear Pdoc so the next run starts empty. The customer code box is upper-cased
' and checked against SysVar.TCustomerTable when focus leaves it, and F5 or a double click opens a
' lookup dialog. The report reads the invoice type, system value, invoice and invoice detail
' tables held in SysVar, and it resets the filter it places on the invoice table.
Imports System.ComponentModel

Public Class PrInvDet

    Private Sub LookCustomer()
        ' The result is read back from SysVar.iStrData only when the dialog returns OK. Setting it
        ' to a single space first keeps an earlier lookup's value from being copied into the box.
        SysVar.iStrData = " "
        Dim Open As LookCust = New LookCust(Me.txtCust_Code.Text.ToString, "CUSTID")
        If Open.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txtCust_Code.Text = SysVar.iStrData.ToString
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' after its result has been read.
        Open.Dispose()
    End Sub

    Private Sub PrInvDet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pdoc is the report document shared by both buttons. It is disposed when the form closes
        ' rather than after each run, because each run only clears it.
        Me.Pdoc.Dispose()
        GC.Collect()
    End Sub


    Private Sub PrInvDet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is swallowed and replaced by a Tab keystroke, so the user moves from field to
        ' field. A form-level KeyDown only sees keys from child controls when the form's
        ' KeyPreview is on.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub



    Private Sub PrInvDet_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ToolTip.SetToolTip(Me.btnExit, "Close and Exit Print Invoice Detail List")
        ToolTip.SetToolTip(Me.btnPrint, "Print Detail Invoice List directly to Printer")
        ToolTip.SetToolTip(Me.btnPreview, "Preview Detail Invoice List")
        ToolTip.SetToolTip(Me.C1DFromDate, "Print From Invoice Date")
        ToolTip.SetToolTip(Me.C1DToDate, "Print To Invoice Date")
        ToolTip.SetToolTip(Me.ChkBadDebt, "Include Invoices Marked as Bad Debt")
        ToolTip.SetToolTip(Me.txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")

        Me.txtCust_Code.Clear()
        Me.txtCust_Code.CharacterCasing = CharacterCasing.Upper
        ' The default range runs from 30 days before today through today, which is 31 calendar
        ' days counting both ends.
        Me.C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        Me.C1DToDate.Value = Now.Date

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click

        ' Both date controls are checked for DBNull before CDate is used, because CDate on a
        ' DBNull value throws.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If
        Dim dDateFrom, dDateTo As Date
        dDateFrom = CDate(Me.C1DFromDate.Value)
        dDateTo = CDate(Me.C1DToDate.Value)
        ' Only the date parts are compared, so a From date equal to the To date is accepted and
        ' reports a single day.
        If dDateFrom.Date > dDateTo.Date Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        ' The buttons stay disabled until the run is finished, so a second click cannot start
        ' another build into Pdoc while this one is in progress.
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False


        PrintInvoiceDetail()

        ' PrintInvoiceDetail only adds content to Pdoc. Generate lays it out into pages, so the
        ' preview has pages to show and the [PageNo] and [PageCount] header tags can be filled.
        Pdoc.Generate()

        'render the report in the PrintPreviewDialog
        Dim frmPrint As PreviewNew
        ' This differs from the Print button only in the third argument and in the use of modal
        ' ShowDialog, which holds this code until the preview is closed.
        frmPrint = New PreviewNew(Pdoc, "Print Invoice Detail List", False)
        frmPrint.ShowDialog(Me)


        frmPrint.Dispose()
        ' Clearing Pdoc removes the page header and table just added. Without this, the next run
        ' would add a second table after the first.
        Pdoc.Clear()
        GC.Collect()

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        dDateFrom = Nothing
        dDateTo = Nothing

    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If
        Dim dDateFrom, dDateTo As Date
        dDateFrom = CDate(Me.C1DFromDate.Value)
        dDateTo = CDate(Me.C1DToDate.Value)
        If dDateFrom.Date > dDateTo.Date Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False


        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        PrintInvoiceDetail()

        Pdoc.Generate()


        'send the report directly to the printer

        Dim frmPrint As PreviewNew
        frmPrint = New PreviewNew(Pdoc, "Print Invoice Detail List", True)
        ' Show is non-modal, so execution continues straight on to the cleanup lines below as soon
        ' as the form is shown.
        frmPrint.Show(Me)


        frmPrint.Dispose()
        Pdoc.Clear()
        GC.Collect()
        ' Focus is returned to this form once the print form has been handled.
        Me.Focus()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True

        dDateFrom = Nothing
        dDateTo = Nothing

    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub txtCust_Code_DoubleClick(sender As Object, e As EventArgs) Handles txtCust_Code.DoubleClick
        LookCustomer()
    End Sub

    Private Sub txtCust_Code_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCust_Code.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If
    End Sub

    Private Sub txtCust_Code_Validating(sender As Object, e As CancelEventArgs) Handles txtCust_Code.Validating

        Dim iStr As String

        ' An empty box is accepted and means no customer filter.
        iStr = Me.txtCust_Code.Text.ToString.ToUpper.Trim
        ' The old name is cleared first, so it does not stay on screen after the code is changed
        ' or emptied.
        lblCustName.ResetText()
        If iStr.ToString.Length > 0 Then
            ' Codes shorter than 20 characters go through SysFunc.FillInSpace with width 20 before
            ' the lookup. PrintInvoiceDetail applies the same step, so both compare codes at the
            ' same width.
            If iStr.ToString.Length < 20 Then
                iStr = SysFunc.FillInSpace(iStr.ToString, 20)
            End If
            ' On a hit, the Company field of the found row is shown. On a miss, the box is cleared
            ' and e.Cancel keeps focus in it; because the box is now empty, the next validation
            ' passes.
            If SysVar.TCustomerTable.Find("CUST_ID:" + SysFunc.PrepareStr(iStr.ToString), "CUSTOMER_CUSTID", False, False) = True Then
                lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                Me.txtCust_Code.Clear()
                e.Cancel = True
            End If
        End If
        iStr = Nothing
    End Sub

    'print invoice detail list
    Private Sub PrintInvoiceDetail()

        ' Fills Pdoc with a page header and a ten-column table. Each matching invoice gets a bold
        ' row, followed by one regular sub-row per invoice type whose detail sub-totals sum above
        ' zero. A grand total row comes last.
        Dim iRow As Integer = 0, iStrCust As String = "", i As Integer
        ' Indices 1 to 7 of TotalAmnt hold the running sums of SubTot, Gst, Pst, OtherTax1,
        ' HandShip, Total and Outstand, in that order; index 0 is unused.
        Dim TotalAmnt(7) As Double
        Dim iDetCnt As Integer = 0, iJCnt As Integer = 0
        iStrCust = Me.txtCust_Code.Text.ToString.Trim
        If iStrCust.ToString.Length > 0 Then
            If iStrCust.ToString.Length < 20 Then
                iStrCust = SysFunc.FillInSpace(iStrCust.ToString, 20)
            End If
        End If

        Dim iDetCnt4 As Integer = 0, iJcnt4 As Integer = 0
        ' VB array bounds are inclusive, so with 4 invoice types both arrays run from 0 to 4 and
        ' rows 1 to 4 are used. In DetTypeArr10Col, column 1 holds the type code and column 2 its
        ' description. In DetTypeArr5Col, columns 1 to 5 hold the current invoice's per-type sums
        ' of SubTot, Gst, Pst, OtherTax1 and LineTotal.
        iDetCnt4 = CInt(SysVar.TInvTypeTable.RowCount)
        Dim DetTypeArr10Col(iDetCnt4, 2) As String
        Dim DetTypeArr5Col(iDetCnt4, 5) As Double

        iJcnt4 = 1
        SysVar.TInvTypeTable.ActiveIndex = "INVTYPE_INVTYPE"
        SysVar.TInvTypeTable.First()
        ' The walk fills rows 1 upward in INVTYPE_INVTYPE order. The array is sized by RowCount,
        ' so the walk must visit no more rows than RowCount reports.
        While SysVar.TInvTypeTable.EndOfTable = False
            DetTypeArr10Col(iJcnt4, 1) = DBFOpen.GetStrData(SysVar.TInvTypeTable, "InvType").ToString.Trim
            DetTypeArr10Col(iJcnt4, 2) = DBFOpen.GetStrData(SysVar.TInvTypeTable, "Descript").ToString.Trim
            iJcnt4 = iJcnt4 + 1
            SysVar.TInvTypeTable.Next()
        End While


        Dim PageHead As New C1.C1Preview.RenderTable(Pdoc)     'report page header

        Dim Table As New C1.C1Preview.RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"

        Pdoc.Style.FontName = "Times New Roman"

        ' The system value table is placed on its first row, so the Company name read for the
        ' header comes from that row.
        SysVar.TSysValueTable.First()


        'report page header
        'setup page header section
        Pdoc.PageLayout.PageHeader = PageHead

        PageHead.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        PageHead.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        PageHead.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        PageHead.Style.Spacing.Bottom = "2mm"
        PageHead.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        PageHead.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        PageHead.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        ' Header rows 0 and 2 span all three columns, for the company name and the date range. Row
        ' 1 holds the print date, the title and the page tags, which the preview engine fills for
        ' each page.
        PageHead.Cells(0, 0).SpanCols = 3
        PageHead.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        PageHead.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        PageHead.Cells(0, 0).Style.FontSize = 12
        PageHead.Cells(0, 0).Style.FontBold = True
        PageHead.Cells(0, 0).Style.FontUnderline = True

        PageHead.Cells(1, 0).Text = "Date: " + Format(Now.Date, "MMM dd, yyyy")
        PageHead.Cells(1, 0).Style.FontSize = 10
        PageHead.Cells(1, 0).Style.FontBold = True
        PageHead.Cells(1, 1).Text = "DETAIL INVOICE LIST"
        PageHead.Cells(1, 1).Style.FontSize = 10
        PageHead.Cells(1, 1).Style.FontBold = True
        PageHead.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        PageHead.Cells(1, 2).Style.FontSize = 10
        PageHead.Cells(1, 2).Style.FontBold = True
        PageHead.Cells(2, 0).SpanCols = 3
        PageHead.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        PageHead.Cells(2, 0).Text = "From Invoice Date: " + Format(Me.C1DFromDate.Value, "MMM dd, yyyy") + " TO: " + Format(Me.C1DToDate.Value, "MMM dd, yyyy")
        PageHead.Cells(2, 0).Style.FontSize = 10
        PageHead.Cells(2, 0).Style.FontBold = True


        iRow = 0


        ' Row 0 of the table is marked as a page header, so the column titles repeat at the top of
        ' every page.
        Table.RowGroups(0, 1).PageHeader = True
        Table.Cells(0, 0).Text = "INV. DATE"
        Table.Cells(0, 1).Text = "INVOICE"
        Table.Cells(0, 2).Text = "CUSTOMER"
        Table.Cells(0, 3).Text = "SUB-TOTAL"
        ' The GST heading comes from SysFunc.GetTaxText using the To date, parsed from the
        ' control's text. The other two tax headings come from SysVar.
        Table.Cells(0, 4).Text = SysFunc.GetTaxText("GST", CDate(C1DToDate.Text)).ToString.Trim
        Table.Cells(0, 5).Text = SysVar.iPstText.ToString.Trim
        Table.Cells(0, 6).Text = SysVar.iOtherTax1Text.ToString.Trim
        Table.Cells(0, 7).Text = "SHIPPING"
        Table.Cells(0, 8).Text = "TOTAL"
        Table.Cells(0, 9).Text = "BALANCE"
        Table.Cols(0).Width = 0.9
        Table.Cols(1).Width = 0.8
        Table.Cols(2).Width = 2.8
        Table.Cols(3).Width = 1.0
        Table.Cols(4).Width = 1.0
        Table.Cols(5).Width = 1.0
        Table.Cols(6).Width = 1.0
        Table.Cols(7).Width = 1.0
        Table.Cols(8).Width = 1.0
        Table.Cols(9).Width = 1.0
        Table.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        Table.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        Table.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        Table.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        Table.Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        Table.Cols(4).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        Table.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        Table.Cols(6).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        Table.Cols(7).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        Table.Cols(8).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        Table.Cols(9).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        ' Data starts at row 1. iRow always points at the next free row and advances after each
        ' invoice row and each type sub-row.
        iRow = 1

        Dim iStartDt, iEndDt As Date
        Dim iInv As Long = 0

        For i = 1 To 7
            TotalAmnt(i) = 0
        Next i

        lblMsg.Visible = True
        lblMsg.Text = "Processing Invoice List..."
        lblMsg.Refresh()


        iEndDt = CDate(C1DToDate.Value)
        iStartDt = CDate(C1DFromDate.Value)

        Dim sFilter2 As String

        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_INVOICE"

        If iStrCust.ToString.Trim.Length > 0 Then
            ' Example: with customer code "ABC" and the box unchecked, the filter is the date
            ' range AND CUST_ID = the padded code AND INVSTAT = 'CLOSED' AND VOID = False AND
            ' BADDEBT = False. With an empty box, the CUST_ID part is left out.
            sFilter2 = "(INVDATE >= " + "'" + SysFunc.RetDBFromDateFormatTime(iStartDt.Date) + "'" + " AND INVDATE <= " + "'" + SysFunc.RetDBDateFormatTime(iEndDt.Date) + "'" + ")" + " AND " + "CUST_ID" + " = " + SysFunc.PrepareStr(iStrCust.ToString)
        Else
            sFilter2 = "INVDATE >= " + "'" + SysFunc.RetDBFromDateFormatTime(iStartDt.Date) + "'" + " AND INVDATE <= " + "'" + SysFunc.RetDBDateFormatTime(iEndDt.Date) + "'"
        End If

        sFilter2 = sFilter2.ToString + " AND " + "INVSTAT" + " = " + "'" + "CLOSED" + "'" + " AND " + "VOID" + " = " + "False"
        If Me.ChkBadDebt.Checked = False Then
            sFilter2 = sFilter2.ToString + " AND " + "BADDEBT" + " = " + "False"
        End If
        SysVar.TInvoiceTable.SetFilter(sFilter2.ToString, True)

        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_INVOICE"
        SysVar.TInvoiceTable.First()

        While SysVar.TInvoiceTable.EndOfTable = False

            ' The per-type sums are zeroed for each invoice, so the sub-rows count only that
            ' invoice's detail lines.
            For i = 1 To iDetCnt4
                DetTypeArr5Col(i, 1) = 0.0
                DetTypeArr5Col(i, 2) = 0.0
                DetTypeArr5Col(i, 3) = 0.0
                DetTypeArr5Col(i, 4) = 0.0
                DetTypeArr5Col(i, 5) = 0.0
            Next


            lblMsg.Text = "Processing Customer: " + DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString.Trim
            lblMsg.Refresh()

            ' An invoice with a null date shows a single space in the date column instead of
            ' failing in Format.
            If SysVar.TInvoiceTable.Get("InvDate").IsNull Then
                Table.Cells(iRow, 0).Text = " "
            Else
                Table.Cells(iRow, 0).Text = Format(SysVar.TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
            End If

            iInv = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")
            Table.Cells(iRow, 1).Text = CStr(iInv)
            Table.Cells(iRow, 2).Text = SysFunc.GetCustomerName(DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString).ToString.Trim
            Table.Cells(iRow, 3).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "SubTot"), "$###,###,##0.00")
            Table.Cells(iRow, 4).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Gst"), "$###,###,##0.00")
            Table.Cells(iRow, 5).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Pst"), "$###,###,##0.00")
            Table.Cells(iRow, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax1"), "$###,###,##0.00")
            Table.Cells(iRow, 7).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "HandShip"), "$###,###,##0.00")
            Table.Cells(iRow, 8).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total"), "$###,###,##0.00")
            Table.Cells(iRow, 9).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Outstand"), "$###,###,##0.00")
            Table.Rows(iRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
            ' The grand totals are built from the invoice header fields only, so the type sub-rows
            ' are never added into them. Each sum is rounded to cents after every invoice; for
            ' example, 0.1 + 0.2 becomes 0.3 rather than 0.30000000000000004.
            TotalAmnt(1) = TotalAmnt(1) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "SubTot")
            TotalAmnt(2) = TotalAmnt(2) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Gst")
            TotalAmnt(3) = TotalAmnt(3) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Pst")
            TotalAmnt(4) = TotalAmnt(4) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax1")
            TotalAmnt(5) = TotalAmnt(5) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "HandShip")
            TotalAmnt(6) = TotalAmnt(6) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total")
            TotalAmnt(7) = TotalAmnt(7) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OutStand")
            For i = 1 To 7
                TotalAmnt(i) = Math.Round(TotalAmnt(i), 2)
            Next i
            iRow = iRow + 1

            SysVar.TInvDetTable.ActiveIndex = "INVDET_DETDATE"
            SysVar.TInvDetTable.First()
            ' Find positions on the first detail row for this invoice number. The loop then stops
            ' at the first row with a different invoice number or at the end of the table, so it
            ' relies on the index keeping an invoice's details together.
            If SysVar.TInvDetTable.Find("INVOICE:" + CStr(iInv), "INVDET_DETDATE", True, False) = True Then
                While DBFOpen.GetInt64Data(SysVar.TInvDetTable, "Invoice") = iInv And SysVar.TInvDetTable.EndOfTable = False
                    For i = 1 To iDetCnt4
                        ' Each detail line is compared with every type code. A line whose DetType
                        ' matches no code adds to no sum and does not appear on the report.
                        ' LineTotal is the sum shown under TOTAL.
                        If DetTypeArr10Col(i, 1).ToString.Trim = DBFOpen.GetStrData(SysVar.TInvDetTable, "DetType").ToString.Trim Then
                            DetTypeArr5Col(i, 1) = DetTypeArr5Col(i, 1) + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "SubTot")
                            DetTypeArr5Col(i, 2) = DetTypeArr5Col(i, 2) + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Gst")
                            DetTypeArr5Col(i, 3) = DetTypeArr5Col(i, 3) + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Pst")
                            DetTypeArr5Col(i, 4) = DetTypeArr5Col(i, 4) + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherTax1")
                            DetTypeArr5Col(i, 5) = DetTypeArr5Col(i, 5) + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "LineTotal")
                        End If
                    Next i
                    SysVar.TInvDetTable.Next()
                End While

                For i = 1 To iDetCnt4
                    ' Only types with a positive SubTot sum get a row, so a type with a zero or
                    ' negative subtotal is left out even if it carries tax. Sub-rows leave the
                    ' date, invoice, shipping and balance columns blank.
                    If DetTypeArr5Col(i, 1) > 0 Then
                        Table.Cells(iRow, 2).Text = DetTypeArr10Col(i, 1).ToString.Trim + "   " + DetTypeArr10Col(i, 2).ToString.Trim
                        Table.Cells(iRow, 3).Text = Format(DetTypeArr5Col(i, 1), "$###,###,##0.00")
                        Table.Cells(iRow, 4).Text = Format(DetTypeArr5Col(i, 2), "$###,###,##0.00")
                        Table.Cells(iRow, 5).Text = Format(DetTypeArr5Col(i, 3), "$###,###,##0.00")
                        Table.Cells(iRow, 6).Text = Format(DetTypeArr5Col(i, 4), "$###,###,##0.00")
                        Table.Cells(iRow, 8).Text = Format(DetTypeArr5Col(i, 5), "$###,###,##0.00")
                        Table.Rows(iRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                        iRow = iRow + 1
                    End If
                Next
            End If

            SysVar.TInvoiceTable.Next()

        End While

        ' After the last invoice, an empty row spanning all ten columns separates the data from
        ' the totals row. The totals row merges the first two cells for its label. With no
        ' matching invoices, the table is just the heading row, this blank row and a totals row of
        ' $0.00 values.
        Table.Cells(iRow, 0).SpanCols = 10
        iRow = iRow + 1
        Table.Cells(iRow, 0).SpanCols = 2
        Table.Rows(iRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        Table.Cells(iRow, 0).Text = " CUSTOMER TOTALS:"
        Table.Cells(iRow, 3).Text = Format(TotalAmnt(1), "$###,###,##0.00")
        Table.Cells(iRow, 4).Text = Format(TotalAmnt(2), "$###,###,##0.00")
        Table.Cells(iRow, 5).Text = Format(TotalAmnt(3), "$###,###,##0.00")
        Table.Cells(iRow, 6).Text = Format(TotalAmnt(4), "$###,###,##0.00")
        Table.Cells(iRow, 7).Text = Format(TotalAmnt(5), "$###,###,##0.00")
        Table.Cells(iRow, 8).Text = Format(TotalAmnt(6), "$###,###,##0.00")
        Table.Cells(iRow, 9).Text = Format(TotalAmnt(7), "$###,###,##0.00")
        iRow = iRow + 1

        ' The cell padding, borders and grid lines are set after the cells are filled and apply to
        ' the whole table.
        Table.CellStyle.FontSize = 9

        Table.CellStyle.Padding.All = "1mm"
        Table.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        Table.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        Table.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        Table.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)

        ' The table is appended to Pdoc's body. The caller must still call Generate, and must
        ' Clear Pdoc before the next build.
        Pdoc.Body.Children.Add(Table)

        Table = Nothing
        PageHead = Nothing
        iRow = 0
        iStrCust = Nothing
        iDetCnt = 0
        TotalAmnt = Nothing
        DetTypeArr10Col = Nothing
        DetTypeArr5Col = Nothing
        iStartDt = Nothing
        iEndDt = Nothing
        iInv = 0
        i = 0
        sFilter2 = Nothing

        Me.lblMsg.Visible = False

        ' The filter is removed and the table moved back to its first row, so the shared invoice
        ' table is left unfiltered after the report.
        SysVar.TInvoiceTable.ResetFilter()
        SysVar.TInvoiceTable.First()

        GC.Collect()

    End Sub



End Class
