' Builds and shows a printed list of each customer's unpaid invoices, for one customer or for all
' of them, using a C1 preview document held in Pdoc. The Preview and Print buttons both call
' PrintOutList to fill Pdoc, then Generate it, hand it to PreviewNew, and Clear it so the next run
' starts empty. PrintOutList reads the shared SysVar invoice and customer tables, filters and
' groups the invoice rows by customer, and writes banner, detail, subtotal and grand-total rows.
' The customer code box supplies the optional filter; its Validating handler and PrintOutList
' build the lookup key the same way.
Imports VB = Microsoft.VisualBasic
Imports C1.C1Preview

Public Class PrCustSales

    Private Sub LookCustomer()
        ' SysVar.iStrData carries the picked code back from the LookCust dialog, so it is reset
        ' first and only copied into the box when the dialog returns OK.
        SysVar.iStrData = " "
        Dim invCust As LookCust
        invCust = New LookCust(txtCust_Code.Text.ToString, "CUSTID")
        If invCust.ShowDialog() = DialogResult.OK Then
            txtCust_Code.Text = SysVar.iStrData.ToString
        End If
        invCust.Dispose()
    End Sub

    Private Sub PrCustSales_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Enter is turned into a Tab so the user can move between fields with the Enter key.
    ''' </summary>
    Private Sub PrCustSales_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrCustSales_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.btnExit, "Close and Exit Print Outstanding Invoice List by Customer")
        ToolTip.SetToolTip(Me.btnPrint, "Print Outstanding Invoice List by Customer directly to Printer")
        ToolTip.SetToolTip(Me.btnPreview, "Preview Outstanding Invoice List by Customer")
        ToolTip.SetToolTip(Me.ChkBadDebt, "Check - to include invoices marked as bad debt")
        ToolTip.SetToolTip(Me.ChkPageBreak, "Check - Insert blank lines for comments after each customers outstanding Invoice list")
        ToolTip.SetToolTip(Me.txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer list")

        'Set Screen Defaults
        Me.txtCust_Code.Clear()
        Me.txtCust_Code.CharacterCasing = CharacterCasing.Upper
        Me.ChkBadDebt.Checked = False
        ' By default bad-debt invoices are left out and each customer gets blank lines for
        ' comments and a page break.
        Me.ChkPageBreak.Checked = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' The controls stay disabled while the report is built and previewed, so a second click
        ' cannot start another run on the same Pdoc.
        Cursor.Current = Cursors.WaitCursor
        Me.btnPreview.Enabled = False
        Me.btnExit.Enabled = False
        Me.btnPrint.Enabled = False
        Me.txtCust_Code.Enabled = False
        PrintOutList()

        Pdoc.Generate()

        Dim preview As New PreviewNew(Pdoc, "Print Outstanding Invoice List by Customer", False)
        preview.ShowDialog(Me)
        preview.Dispose()

        ' PrintOutList adds a new table to Pdoc.Body on every call, so clearing here stops a later
        ' run from repeating this one's content.
        Pdoc.Clear()
        GC.Collect()

        Me.btnPreview.Enabled = True
        Me.btnExit.Enabled = True
        Me.btnPrint.Enabled = True
        Me.txtCust_Code.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same steps as Preview, except that PreviewNew gets True as its last argument and is shown
    ''' with Show rather than ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Cursor.Current = Cursors.WaitCursor
        Me.btnPreview.Enabled = False
        Me.btnExit.Enabled = False
        Me.btnPrint.Enabled = False
        Me.txtCust_Code.Enabled = False
        Cursor.Current = Cursors.WaitCursor

        PrintOutList()
        Pdoc.Generate()

        Dim preview As New PreviewNew(Pdoc, "Print Outstanding Invoice List by Customer", True)
        preview.Show(Me)
        preview.Dispose()

        Pdoc.Clear()
        GC.Collect()

        Me.Focus()
        Cursor.Current = Cursors.Default
        Me.btnPreview.Enabled = True
        Me.btnExit.Enabled = True
        Me.btnPrint.Enabled = True
        Me.txtCust_Code.Enabled = True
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

    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        ' Codes shorter than 20 characters go through FillInSpace with a width of 20 before the
        ' Find, matching how PrintOutList builds its customer key.
        Dim dCustCode As String = txtCust_Code.Text.ToString.ToUpper.Trim

        Me.lblCustName.ResetText()
        ' A blank code is accepted and clears the name label, which PrintOutList treats as a
        ' request for every customer.
        If dCustCode.ToString.Length > 0 Then
            If dCustCode.ToString.Length < 20 Then
                dCustCode = FillInSpace(dCustCode.ToString, 20)
            End If
            If SysVar.TCustomerTable.Find("CUST_ID:" & PrepareStr(dCustCode.ToString), "CUSTOMER_CUSTID", False, False) = True Then
                Me.lblCustName.Text = GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            Else
                MsgBox("Customer Code NOT on File.", vbOKOnly + vbCritical, "Customer Code Validation")
                Me.txtCust_Code.Clear()
                ' Cancelling keeps focus in the code box, so an unknown code cannot be left in
                ' place.
                e.Cancel = True
            End If
        End If
        dCustCode = Nothing
    End Sub

    Private Sub PrintOutList()
        Dim TempLine As Integer

        Dim CustIdCmp As String = ""
        Dim CustCode As String = ""
        Dim CurCustId As String = ""

        ' Both arrays use slots 1 to 5 only: sub-total, GST, PST, total and outstanding balance;
        ' CustSub holds one customer's sums and PrevSub the grand totals.
        Dim CustSub(5) As Double
        Dim PrevSub(5) As Double

        CustCode = Me.txtCust_Code.Text.ToString.Trim

        If CustCode.ToString.Length > 0 Then
            If CustCode.ToString.Length < 20 Then
                CustCode = FillInSpace(CustCode.ToString, 20)
            End If
        End If

        Dim prHead As New RenderTable(Pdoc)
        Dim prTable As New RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.Landscape = False
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        'load System Variables
        SysVar.TSysValueTable.First()
        Pdoc.PageLayout.PageHeader = prHead
        prHead.Cols(0).SizingMode = TableSizingModeEnum.Auto
        prHead.Cols(1).SizingMode = TableSizingModeEnum.Auto
        prHead.Cols(2).SizingMode = TableSizingModeEnum.Auto

        prHead.Style.Spacing.Bottom = "2mm"
        prHead.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        prHead.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        prHead.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        'Build Report Header
        prHead.Cells(0, 0).SpanCols = 3
        prHead.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        prHead.Cells(0, 0).Text = GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        prHead.Cells(0, 0).Style.FontSize = 12
        prHead.Cells(0, 0).Style.FontBold = True
        prHead.Cells(0, 0).Style.FontUnderline = True

        prHead.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        prHead.Cells(1, 0).Style.FontSize = 10
        prHead.Cells(1, 0).Style.FontBold = True

        prHead.Cells(1, 1).Text = "OUTSTANDING INVOICE LIST BY CUSTOMER"
        prHead.Cells(1, 1).Style.FontSize = 10
        prHead.Cells(1, 1).Style.FontBold = True

        ' The bracketed PageNo and PageCount tags are filled in by the C1 renderer for each page.
        prHead.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        prHead.Cells(1, 2).Style.FontSize = 10
        prHead.Cells(1, 2).Style.FontBold = True

        TempLine = 0
        ' Marking row 0 as a page-header row group makes the column titles repeat at the top of
        ' every page the table spans.
        prTable.RowGroups(0, 1).PageHeader = True
        prTable.Cells(0, 0).Text = "INV. DATE"
        prTable.Cells(0, 1).Text = "INVOICE"
        prTable.Cells(0, 2).Text = "P.O #"
        prTable.Cells(0, 3).Text = "SUB-TOTAL"
        ' The two tax column titles come from GetTaxText for today's date and from SysVar.iPstText
        ' rather than fixed text.
        prTable.Cells(0, 4).Text = GetTaxText("GST", Now.Date).ToString.Trim
        prTable.Cells(0, 5).Text = SysVar.iPstText.ToString.Trim
        prTable.Cells(0, 6).Text = "TOTAL"
        prTable.Cells(0, 7).Text = "BALANCE"

        prTable.Cols(0).Width = 0.9
        prTable.Cols(1).Width = 0.9
        prTable.Cols(2).Width = 1.1
        prTable.Cols(3).Width = 1
        prTable.Cols(4).Width = 1
        prTable.Cols(5).Width = 1.1
        prTable.Cols(6).Width = 1.1
        prTable.Cols(7).Width = 1.1

        prTable.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
        prTable.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        prTable.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        prTable.Rows(0).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)

        prTable.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
        prTable.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
        prTable.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right
        prTable.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Right
        prTable.Cols(7).Style.TextAlignHorz = AlignHorzEnum.Right

        ' TempLine is the next free row of prTable; row 0 holds the column titles, so data starts
        ' at row 1.
        TempLine = 1
        Dim WSearchKey As String = ""
        Dim TotInvNo As Long = 0
        Dim TotCust As Boolean
        Dim IgnoreBadDebt As Boolean
        Dim I1 As Integer = 0

        For I1 = 1 To 5
            PrevSub(I1) = 0.0
        Next I1

        lblMsg.Visible = True
        lblMsg.Text = "Processing Invoice List..."
        lblMsg.Refresh()

        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_STATUS"
        ' The filter keeps invoices whose STATUS is 'DUE ' and whose VOID is False, plus, when a
        ' code was entered, only that customer; the padded code is passed through PrepareStr
        ' before being joined into the expression.
        WSearchKey = "STATUS = 'DUE '"
        If CustCode.ToString.Trim.Length > 0 Then
            WSearchKey = WSearchKey.ToString & " AND CUST_ID = " & PrepareStr(CustCode.ToString)
        End If
        WSearchKey = WSearchKey.ToString & " AND VOID = False"
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_STATUS"
        SysVar.TInvoiceTable.SetFilter(WSearchKey.ToString, True)
        SysVar.TInvoiceTable.First()
        ' The outer loop handles one customer per pass; the inner loop takes consecutive rows with
        ' the same Cust_Id, so grouping relies on each customer's rows coming together in the
        ' active index order.
        Do While SysVar.TInvoiceTable.EndOfTable = False
            For I1 = 1 To 5
                CustSub(I1) = 0.0
            Next I1
            TotCust = False
            CurCustId = GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString
            Do While (GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString = CurCustId.ToString) And (SysVar.TInvoiceTable.EndOfTable = False)
                ' IgnoreBadDebt is True when the invoice will be printed; it becomes False only
                ' for a bad-debt invoice while the bad-debt box is unchecked.
                IgnoreBadDebt = True
                If Me.ChkBadDebt.Checked = False Then
                    If GetBooleanData(SysVar.TInvoiceTable, "BadDebt") = True Then
                        IgnoreBadDebt = False
                    End If
                End If
                If IgnoreBadDebt = True Then
                    TotInvNo = GetInt64Data(SysVar.TInvoiceTable, "Invoice")
                    ' The banner row is written only when the customer's first printed invoice is
                    ' reached, so a customer whose invoices are all skipped bad debts gets no rows
                    ' at all.
                    If TotCust = False Then
                        TotCust = True
                        lblMsg.Text = "Processing Customer: " & CurCustId.ToString.Trim
                        lblMsg.Refresh()

                        prTable.Cells(TempLine, 0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                        prTable.Rows(TempLine).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)
                        prTable.Cells(TempLine, 0).SpanCols = 8
                        CustIdCmp = ""
                        ' If the customer is not in the customer table the banner is left blank;
                        ' otherwise it joins company, code, contact when present, and the three
                        ' formatted phone numbers.
                        If SysVar.TCustomerTable.Find("CUST_ID:" & PrepareStr(CurCustId.ToString), "CUSTOMER_CUSTID", False, False) = True Then
                            CustIdCmp = GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim & "  " & CurCustId.ToString.Trim
                            If GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim.Length > 0 Then
                                CustIdCmp = CustIdCmp.ToString & "   " & GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim
                            End If
                            CustIdCmp = CustIdCmp.ToString & "   TELEPHONE: " & ReturnPhoneFormat(GetStrData(SysVar.TCustomerTable, "Phone").ToString) & "   FAX: " & ReturnPhoneFormat(GetStrData(SysVar.TCustomerTable, "Fax").ToString) & _
                                "   CELL: " & ReturnPhoneFormat(GetStrData(SysVar.TCustomerTable, "CellNo").ToString)
                        End If
                        prTable.Cells(TempLine, 0).Text = CustIdCmp.ToString
                        TempLine = TempLine + 1
                    End If
                    ' A null invoice date prints as a single space rather than failing in Format.
                    If SysVar.TInvoiceTable.Get("InvDate").IsNull Then
                        prTable.Cells(TempLine, 0).Text = " "
                    Else
                        prTable.Cells(TempLine, 0).Text = Format(SysVar.TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
                    End If
                    prTable.Cells(TempLine, 1).Text = TotInvNo
                    prTable.Cells(TempLine, 2).Text = GetStrData(SysVar.TInvoiceTable, "PONum").ToString.Trim
                    ' The mask gives a dollar sign, thousands separators and two decimals, so
                    ' 1234.5 prints as $1,234.50.
                    prTable.Cells(TempLine, 3).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "InvTotal"), "$###,###,##0.00")
                    prTable.Cells(TempLine, 4).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "Gst"), "$###,###,##0.00")
                    prTable.Cells(TempLine, 5).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "Pst"), "$###,###,##0.00")
                    prTable.Cells(TempLine, 6).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "Total"), "$###,###,##0.00")
                    prTable.Cells(TempLine, 7).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "Outstand"), "$###,###,##0.00")

                    'accumulate group totals
                    CustSub(1) = CustSub(1) + GetDoubleData(SysVar.TInvoiceTable, "InvTotal")
                    CustSub(2) = CustSub(2) + GetDoubleData(SysVar.TInvoiceTable, "Gst")
                    CustSub(3) = CustSub(3) + GetDoubleData(SysVar.TInvoiceTable, "Pst")
                    CustSub(4) = CustSub(4) + GetDoubleData(SysVar.TInvoiceTable, "Total")
                    CustSub(5) = CustSub(5) + GetDoubleData(SysVar.TInvoiceTable, "OutStand")

                    ' Rounding after each invoice keeps the running sums at two decimals, so the
                    ' subtotal row matches the sum of the cents shown above it.
                    For I1 = 1 To 5
                        CustSub(I1) = Math.Round(CustSub(I1), 2)
                    Next I1

                    prTable.Rows(TempLine).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Regular)
                    TempLine = TempLine + 1
                End If
                ' Next is called for every row, printed or skipped, so the inner loop always moves
                ' forward and ends on a new Cust_Id or the end of the table.
                SysVar.TInvoiceTable.Next()
            Loop
            If TotCust = True Then
                'print customer totals

                prTable.Cells(TempLine, 0).SpanCols = 8
                TempLine = TempLine + 1
                prTable.Cells(TempLine, 0).SpanCols = 2
                prTable.Rows(TempLine).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
                prTable.Cells(TempLine, 0).Text = " CUSTOMER TOTALS:"
                prTable.Cells(TempLine, 3).Text = Format(CustSub(1), "$###,###,##0.00")
                prTable.Cells(TempLine, 4).Text = Format(CustSub(2), "$###,###,##0.00")
                prTable.Cells(TempLine, 5).Text = Format(CustSub(3), "$###,###,##0.00")
                prTable.Cells(TempLine, 6).Text = Format(CustSub(4), "$###,###,##0.00")
                prTable.Cells(TempLine, 7).Text = Format(CustSub(5), "$###,###,##0.00")
                TempLine = TempLine + 1

                ' Grand totals are built from the already rounded customer sums and rounded again,
                ' so they equal the sum of the printed subtotal rows.
                For I1 = 1 To 5
                    'accumulate grand totals
                    PrevSub(I1) = PrevSub(I1) + CustSub(I1)
                    PrevSub(I1) = Math.Round(PrevSub(I1), 2)
                Next I1

                ' A grey row follows each customer's totals; in the example above this is row 6
                ' and TempLine becomes 7.
                prTable.Rows(TempLine).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)
                TempLine = TempLine + 1
                ' The comment space is only added for the all-customers report: five blank rows,
                ' then MustBreak on the next row; in the example rows 7 to 11 are blank and row
                ' 12, where the next banner goes, begins a new page.
                If (Me.ChkPageBreak.Checked = True) Then
                    If (CustCode.ToString.Trim.Length = 0) Then
                        prTable.Cells(TempLine, 0).SpanCols = 5
                        prTable.Cells(TempLine, 0).Text = "  "
                        TempLine = TempLine + 1
                        prTable.Cells(TempLine, 0).SpanCols = 5
                        prTable.Cells(TempLine, 0).Text = "  "
                        TempLine = TempLine + 1
                        prTable.Cells(TempLine, 0).SpanCols = 5
                        prTable.Cells(TempLine, 0).Text = "  "
                        TempLine = TempLine + 1
                        prTable.Cells(TempLine, 0).SpanCols = 5
                        prTable.Cells(TempLine, 0).Text = "  "
                        TempLine = TempLine + 1
                        prTable.Cells(TempLine, 0).SpanCols = 5
                        prTable.Cells(TempLine, 0).Text = "  "
                        TempLine = TempLine + 1
                        prTable.Rows(TempLine).PageBreakBehavior = PageBreakBehaviorEnum.MustBreak
                    End If
                End If
                ' TotCust is also reset at the top of each outer pass, so this reset only matters
                ' for the code that follows within this pass.
                TotCust = False
            End If
            ' With one customer selected the filter already limits the rows to that customer, and
            ' the loop stops after its single group.
            If CustCode.ToString.Trim.Length > 0 Then
                Exit Do
            End If
        Loop


        ' Grand totals are printed only for the all-customers report, after a full-width separator
        ' row; a single-customer report ends with its subtotal.
        If CustCode.ToString.Trim.Length = 0 Then
            prTable.Cells(TempLine, 0).SpanCols = 8
            TempLine = TempLine + 1
            prTable.Rows(TempLine).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
            prTable.Cells(TempLine, 0).SpanCols = 2
            prTable.Cells(TempLine, 0).Text = " GRAND TOTALS:"
            prTable.Cells(TempLine, 3).Text = Format(PrevSub(1), "$###,###,##0.00")
            prTable.Cells(TempLine, 4).Text = Format(PrevSub(2), "$###,###,##0.00")
            prTable.Cells(TempLine, 5).Text = Format(PrevSub(3), "$###,###,##0.00")
            prTable.Cells(TempLine, 6).Text = Format(PrevSub(4), "$###,###,##0.00")
            prTable.Cells(TempLine, 7).Text = Format(PrevSub(5), "$###,###,##0.00")
            TempLine = TempLine + 1
        End If

        'draw boxes around the text pieces
        prTable.CellStyle.FontSize = 9
        prTable.CellStyle.Padding.All = "1mm"
        ' The border and grid line settings give every cell a 1pt black box.
        prTable.Style.Borders.All = New LineDef("1pt", System.Drawing.Color.Black)
        prTable.Style.GridLines.All = New LineDef("1pt", System.Drawing.Color.Black)
        prTable.Style.GridLines.Horz = New LineDef("1pt", System.Drawing.Color.Black)
        prTable.Style.GridLines.Vert = New LineDef("1pt", System.Drawing.Color.Black)
        ' The table takes effect only once added to the body; Generate is then called by the
        ' button handler.
        Pdoc.Body.Children.Add(prTable)

        prTable = Nothing
        prHead = Nothing
        TempLine = 0
        CustIdCmp = Nothing
        CustCode = Nothing
        CurCustId = Nothing
        CustSub = Nothing
        PrevSub = Nothing
        TotInvNo = Nothing
        I1 = Nothing
        TotCust = Nothing
        IgnoreBadDebt = Nothing
        lblMsg.Visible = False

        ' The invoice table is shared through SysVar, so its filter is removed and its position
        ' reset for the other code that reads it afterwards.
        SysVar.TInvoiceTable.ResetFilter()
        SysVar.TInvoiceTable.First()
        GC.Collect()
    End Sub


End Class
