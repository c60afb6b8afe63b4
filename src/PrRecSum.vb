' Windows form that previews or prints a summary of A/R receipts for a date range, optionally
' limited to one customer. The customer box is checked against the customer table, and F5 or a
' double-click opens a lookup dialog. Preview and Print both validate the dates and call
' PrintRecSum, which builds a C1 preview table in the shared Pdoc. They then generate the
' document, pass it to PreviewNew and clear Pdoc so the next run starts empty. PrintRecSum lists
' pay types, walks the filtered receipts and lays out detail rows, a total and a per-pay-type
' breakdown.
Imports System
Imports System.IO
Imports System.ComponentModel
Imports C1.C1Preview
Imports C1.Win.C1Input
Imports C1.Win.C1List
Imports C1.Win.C1Report
Imports System.Diagnostics.Process
Imports System.Windows
Imports Microsoft.Win32
Imports VB = Microsoft.VisualBasic

Public Class PrRecSum

    ''' <summary>
    ''' Opens the customer lookup seeded with the current code and copies the shared iStrData back
    ''' into the box only when the dialog returns OK. iStrData is reset first so an earlier lookup's
    ''' value cannot be copied on this one.
    ''' </summary>
    Private Sub LookCustomer()
        iStrData = " "
        Dim LookCust As New LookCust(txtCust_Code.Text.ToString, "CUSTID")
        If LookCust.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtCust_Code.Text = iStrData.ToString
        End If
        LookCust.Dispose()
    End Sub

    Private Sub PrRecSum_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyClass.FormClosing
        ' Pdoc is disposed here because it is reused across every preview and print while the form
        ' is open.
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub PrRecSum_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyClass.KeyDown
        ' Key code 13 is Enter: it is swallowed and turned into a Tab so Enter moves focus to the
        ' next control.
        If e.KeyCode = 13 Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrRecSum_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print A/R Receipts Summary")
        ToolTip.SetToolTip(btnPrint, "Print A/R Receipts Summary directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview A/R Receipts Summary")
        ToolTip.SetToolTip(C1DFromDate, "Print From A/R Receipt Date")
        ToolTip.SetToolTip(C1DToDate, "Print To A/R Receipt Date")
        ToolTip.SetToolTip(ChkDate, "Sort List by Post Date / Transaction Date Order")
        ToolTip.SetToolTip(ChkCust, "Sort List by Customer Code Order")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")

        ' Defaults cover the 30 days up to and including today, sorted by customer.
        txtCust_Code.Clear()
        ChkCust.Checked = True
        ChkDate.Checked = False
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPreview.Click
        ' Both dates must be filled in; the To date is checked first, so when both are blank only
        ' its message appears.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Receipt Date!", MsgBoxStyle.OkOnly, "TO Receipt Date Validation")
            Exit Sub
        ElseIf C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Receipt Date!", MsgBoxStyle.OkOnly, "From Receipt Date Validation")
            Exit Sub
        End If

        Dim DPDD As Date = C1DFromDate.Value
        Dim DPTD As Date = C1DToDate.Value
        ' Only the date parts are compared, so the same day in both boxes is a valid one-day
        ' range.
        If DPDD.Date > DPTD.Date Then
            MsgBox("Error in Receipt Date Range!", MsgBoxStyle.OkOnly, "Receipt Date Range Validation")
            Exit Sub
        End If

        ' Buttons stay disabled while the report is built so a second click cannot start another
        ' build into the same Pdoc.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        ' PrintRecSum only adds content to Pdoc; Generate must follow it before the document can
        ' be shown.
        PrintRecSum()
        Pdoc.Generate()

        Dim PrintDialogPreview As New PreviewNew(Pdoc, "Print A/R Receipts Summary List", False)
        PrintDialogPreview.ShowDialog(Me)
        PrintDialogPreview.Dispose()

        ' PrintRecSum appends its table to Pdoc.Body, so without Clear the next run would print
        ' this report's table again ahead of the new one.
        Pdoc.Clear()
        GC.Collect()
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        System.Windows.Forms.Cursor.Current = Cursors.Default

        DPDD = Nothing
        DPTD = Nothing
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Receipt Date!", MsgBoxStyle.OkOnly, "TO Receipt Date Validation")
            Exit Sub
        ElseIf C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Receipt Date!", MsgBoxStyle.OkOnly, "From Receipt Date Validation")
            Exit Sub
        End If

        Dim DPDD As Date = C1DFromDate.Value
        Dim DPTD As Date = C1DToDate.Value
        If DPDD.Date > DPTD.Date Then
            MsgBox("Error in Receipt Date Range!", MsgBoxStyle.OkOnly, "Receipt Date Range Validation")
            Exit Sub
        End If

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        PrintRecSum()
        Pdoc.Generate()

        ' Same build as Preview, but PreviewNew is given True here and False there, and this one
        ' is shown without waiting.
        Dim PrintDialogPreview As New PreviewNew(Pdoc, "Print A/R Receipts Summary List", True)
        PrintDialogPreview.Show(Me)
        PrintDialogPreview.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        System.Windows.Forms.Cursor.Current = Cursors.Default

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True

        DPDD = Nothing
        DPTD = Nothing
    End Sub

    Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txtCust_Code.DoubleClick
        LookCustomer()
    End Sub

    Private Sub txtCust_Code_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtCust_Code.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If
    End Sub

    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtCust_Code.Validating
        ' The code is upper-cased, trimmed and padded to 20 characters before the Find, so short
        ' entries are compared in padded form.
        Dim iStr As String = txtCust_Code.Text.ToString.ToUpper.Trim
        lblCustName.ResetText()

        ' An empty box is accepted and means all customers; the name label is already cleared
        ' above.
        If iStr.ToString.Length > 0 Then
            If iStr.ToString.Length < 20 Then
                iStr = FillInSpace(iStr.ToString, 20)
            End If

            If TCustomerTable.Find("CUST_ID:" & PrepareStr(iStr.ToString), "CUSTOMER_CUSTID", False, False) = True Then
                lblCustName.Text = GetStrData(TCustomerTable, "Company").ToString.Trim
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Clear()
                ' Cancelling keeps focus in the box after the unknown code is cleared.
                e.Cancel = True
            End If
        End If

        iStr = Nothing
    End Sub

    ''' <summary>
    ''' Builds the report into Pdoc: a repeating page header table and one body table. Body rows are
    ''' numbered by NER: row 0 holds column titles, then each receipt takes one row, plus a second
    ''' when it has notes. For example, two receipts where the first has notes fill rows 1 to 3.
    ''' Then come blank row 4, total row 5, grey rows 6 and 7, the breakdown heading on row 8, and
    ''' with two pay types rows 9 and 10. The blank row is 11 and the breakdown total is 12.
    ''' </summary>
    Private Sub PrintRecSum()
        Dim NER As Integer = 0
        Dim CCnt As Integer = 0
        Dim SFCode As String = ""
        Dim REcCust As String = ""
        Dim i As Long = 0
        Dim TotalRec As Double = 0
        SFCode = txtCust_Code.Text.ToString.Trim

        ' The customer code is padded to 20 characters exactly as in validation, so the filter
        ' below compares the same form.
        If SFCode.ToString.Length > 0 Then
            If SFCode.ToString.Length < 20 Then
                SFCode = FillInSpace(SFCode.ToString, 20)
            End If
        End If

        TPayTypeTable.ActiveIndex = "PAYTYPE_PAYTYPE"
        CCnt = TPayTypeTable.RowCount
        ' With an empty pay type table CCnt becomes 1, giving one blank breakdown line instead of
        ' empty arrays.
        If CCnt = 0 Then CCnt = 1

        ' Arrays are sized CCnt + 1 and used from index 1, so slot 0 is never read.
        Dim TRec() As String = New String(CCnt) {}
        Dim TRecTot() As Double = New Double(CCnt) {}
        i = 1

        TPayTypeTable.First()
        Do While Not TPayTypeTable.EndOfTable
            TRec(i) = GetStrData(TPayTypeTable, "PayType").ToString.Trim
            i = i + 1
            TPayTypeTable.Next()
        Loop

        ' Slots the pay type loop did not reach get an empty name, so the Trim calls in the
        ' matching loop never run on Nothing.
        For i = 1 To CCnt
            TRecTot(i) = 0
            If TRec(i) Is Nothing Then TRec(i) = ""
        Next

        Dim RowTb1 As New C1.C1Preview.RenderTable(Pdoc)
        Dim RowTb As New C1.C1Preview.RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"

        Pdoc.Style.FontName = "Times New Roman"

        TSysValueTable.First()

        ' RowTb1 is set as the page header, so company, print date, title, page numbers and date
        ' range repeat on every page; [PageNo] and [PageCount] are filled in when the document is
        ' generated.
        Pdoc.PageLayout.PageHeader = RowTb1
        RowTb1.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        RowTb1.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        RowTb1.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        RowTb1.Style.Spacing.Bottom = "2mm"
        RowTb1.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        RowTb1.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        RowTb1.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        RowTb1.Cells(0, 0).SpanCols = 3
        RowTb1.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        RowTb1.Cells(0, 0).Text = GetStrData(TSysValueTable, "Company").ToString.Trim
        RowTb1.Cells(0, 0).Style.FontSize = 12
        RowTb1.Cells(0, 0).Style.FontBold = True
        RowTb1.Cells(0, 0).Style.FontUnderline = True
        RowTb1.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        RowTb1.Cells(1, 0).Style.FontSize = 10
        RowTb1.Cells(1, 0).Style.FontBold = True
        RowTb1.Cells(1, 1).Text = "A/R Receipts Summary"
        RowTb1.Cells(1, 1).Style.FontSize = 10
        RowTb1.Cells(1, 1).Style.FontBold = True
        RowTb1.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        RowTb1.Cells(1, 2).Style.FontSize = 10
        RowTb1.Cells(1, 2).Style.FontBold = True
        RowTb1.Cells(2, 0).SpanCols = 3
        RowTb1.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        RowTb1.Cells(2, 0).Text = "From Receipt Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        RowTb1.Cells(2, 0).Style.FontSize = 10
        RowTb1.Cells(2, 0).Style.FontBold = True

        NER = 0

        ' Row 0 is marked as a page header group so the column titles repeat at the top of each
        ' page of the body table.
        RowTb.RowGroups(0, 1).PageHeader = True
        RowTb.Cells(0, 0).Text = "Customer Code"
        RowTb.Cells(0, 1).Text = "Customer Name"
        RowTb.Cells(0, 2).Text = "Rec. Date"
        RowTb.Cells(0, 3).Text = "Payment Type"
        RowTb.Cells(0, 4).Text = "Cheq. Date"
        RowTb.Cells(0, 5).Text = "Cheque #"
        RowTb.Cells(0, 6).Text = "Amount"
        RowTb.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        RowTb.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        RowTb.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        RowTb.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        RowTb.Cols(0).Width = 1.5
        RowTb.Cols(1).Width = 3.1
        RowTb.Cols(2).Width = 0.9
        RowTb.Cols(3).Width = 1.6
        RowTb.Cols(4).Width = 0.9
        RowTb.Cols(5).Width = 1.5
        RowTb.Cols(6).Width = 1.1
        RowTb.Cols(6).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        NER = 1
        Dim j As Integer = 0
        Dim RecName As String = ""
        TotalRec = 0
        lblMsg.Visible = True : lblMsg.Text = "Processing A/R Receipts List..." : lblMsg.Refresh()

        ' The names are crossed: FromDate holds the To date and ToDate the From date. The filter
        ' uses ToDate as the lower bound and FromDate as the upper, so the range runs From to To.
        Dim FromDate As Date = C1DToDate.Value
        Dim ToDate As Date = C1DFromDate.Value

        TReceiptsTable.ActiveIndex = "RECEIPTS_CUSTPAY"
        ' The customer condition is added only when a code was entered; otherwise every customer
        ' in the range is listed.
        If SFCode.ToString.Trim.Length > 0 Then
            TReceiptsTable.SetFilter("(TRANSDATE >= '" + RetDBFromDateFormatTime(ToDate.Date) + "' AND TRANSDATE <= '" + RetDBDateFormatTime(FromDate.Date) + "') AND CUST_ID = " & PrepareStr(SFCode.ToString), True)
        Else
            TReceiptsTable.SetFilter("TRANSDATE >= '" + RetDBFromDateFormatTime(ToDate.Date) + "' AND TRANSDATE <= '" + RetDBDateFormatTime(FromDate.Date) + "'", True)
        End If
        ' The sort index is chosen after the filter is set, and First then starts at the top of
        ' the chosen order.
        If ChkCust.Checked = True Then
            TReceiptsTable.ActiveIndex = "RECEIPTS_CUSTPAY"
        Else
            TReceiptsTable.ActiveIndex = "RECEIPTS_TRANSDATE"
        End If
        TReceiptsTable.First()
        Do While Not TReceiptsTable.EndOfTable
            REcCust = GetStrData(TReceiptsTable, "Cust_Id").ToString
            ' Receipts with a customer code show the name from the customer lookup; receipts
            ' without one use the name stored on the receipt.
            If REcCust.ToString.Trim.Length > 0 Then
                RecName = GetCustomerName(REcCust.ToString)
            Else
                RecName = GetStrData(TReceiptsTable, "CustName").ToString.Trim
            End If
            lblMsg.Text = "Processing A/R Receipts List for: " & RecName.ToString : lblMsg.Refresh()

            RowTb.Cells(NER, 0).Text = GetStrData(TReceiptsTable, "Cust_Id").ToString.Trim
            RowTb.Cells(NER, 1).Text = RecName.ToString.Trim

            If TReceiptsTable.Get("TransDate").IsNull Then RowTb.Cells(NER, 2).Text = " " Else RowTb.Cells(NER, 2).Text = Format(TReceiptsTable.Get("TransDate").Value, "MMM dd, yyyy")
            RowTb.Cells(NER, 3).Text = GetStrData(TReceiptsTable, "PayType").ToString.Trim
            If TReceiptsTable.Get("CheqDate").IsNull Then RowTb.Cells(NER, 4).Text = " " Else RowTb.Cells(NER, 4).Text = Format(TReceiptsTable.Get("CheqDate").Value, "MMM dd, yyyy")
            RowTb.Cells(NER, 5).Text = GetStrData(TReceiptsTable, "CheqNo").ToString.Trim
            RowTb.Cells(NER, 6).Text = Format(GetDoubleData(TReceiptsTable, "Amount"), "$###,###,##0.00")

            RowTb.Rows(NER).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)

            ' Notes take their own row below the receipt, merged across columns 2 to 6, which
            ' pushes NER forward one extra row.
            If GetStrData(TReceiptsTable, "Notes").ToString.Trim.Length > 0 Then
                NER = NER + 1
                RowTb.Cells(NER, 2).SpanCols = 5
                RowTb.Cells(NER, 2).Text = GetStrData(TReceiptsTable, "Notes").ToString.Trim
                RowTb.Rows(NER).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
            End If

            ' The running total is rounded to cents after each receipt so small floating errors
            ' cannot build up over a long list.
            TotalRec = TotalRec + CDbl(GetStrData(TReceiptsTable, "Amount"))
            TotalRec = Math.Round(TotalRec, 2)

            ' A receipt adds to the first pay type whose trimmed name matches. A pay type that
            ' matches none still counts in the total above but in no breakdown line, so the two
            ' totals can differ.
            For j = 1 To CCnt
                If TRec(j).ToString.Trim = GetStrData(TReceiptsTable, "PayType").ToString.Trim Then
                    TRecTot(j) = TRecTot(j) + GetDoubleData(TReceiptsTable, "Amount")
                    TRecTot(j) = Math.Round(TRecTot(j), 2)
                    Exit For
                End If
            Next

            NER = NER + 1
            TReceiptsTable.Next()
        Loop

        ' NER already points past the last detail row, so this merges that empty row into a blank
        ' separator before the total.
        RowTb.Cells(NER, 0).SpanCols = 7
        NER = NER + 1
        RowTb.Cells(NER, 0).Text = " TOTAL RECEIPT:"
        RowTb.Cells(NER, 6).Text = Format(TotalRec, "$###,###,##0.00")
        RowTb.Rows(NER).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        NER = NER + 1
        RowTb.Rows(NER).Style.BackColor = Color.FromArgb(225, 225, 225)
        NER = NER + 1
        RowTb.Rows(NER).Style.BackColor = Color.FromArgb(225, 225, 225)
        NER = NER + 1
        RowTb.Cells(NER, 0).SpanCols = 7
        RowTb.Cells(NER, 0).Text = "PAYMENT BREAKDOWN"
        RowTb.Rows(NER).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        NER = NER + 1
        ' TotalRec is reused for the breakdown, so the second total is the sum of the per-type
        ' amounts rather than of all receipts.
        TotalRec = 0
        For j = 1 To CCnt
            ' Each breakdown row merges columns 0 to 2 and 4 to 5, leaving the pay type name under
            ' Payment Type and its amount under Amount.
            RowTb.Cells(NER, 0).SpanCols = 3
            RowTb.Cells(NER, 3).Text = TRec(j).ToString.Trim
            RowTb.Cells(NER, 4).SpanCols = 2
            RowTb.Cells(NER, 6).Text = Format(TRecTot(j), "$###,###,##0.00")
            RowTb.Rows(NER).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

            NER = NER + 1
            TotalRec = TotalRec + TRecTot(j)
            TotalRec = Math.Round(TotalRec, 2)
        Next

        RowTb.Cells(NER, 0).SpanCols = 7
        NER = NER + 1
        RowTb.Cells(NER, 3).Text = " TOTAL RECEIPT:"
        RowTb.Cells(NER, 6).Text = Format(TotalRec, "$###,###,##0.00")
        RowTb.Rows(NER).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        NER = NER + 1

        ' Cell font, padding, borders and grid lines are set once for the whole table after all
        ' rows exist.
        RowTb.CellStyle.FontSize = 9
        RowTb.CellStyle.Padding.All = "1mm"
        RowTb.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        RowTb.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        RowTb.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        RowTb.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)

        Pdoc.Body.Children.Add(RowTb)

        RowTb = Nothing
        RowTb1 = Nothing

        NER = 0
        CCnt = 0
        SFCode = Nothing
        REcCust = Nothing
        i = 0
        TotalRec = 0

        TRec = Nothing
        TRecTot = Nothing

        FromDate = Nothing
        ToDate = Nothing

        j = 0
        RecName = Nothing

        lblMsg.Visible = False

        ' The filter is removed and the cursor rewound so later use of TReceiptsTable sees all
        ' receipts again.
        TReceiptsTable.ResetFilter()
        TReceiptsTable.First()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' The two sort boxes act as a pair: each handler sets the other to the opposite state. The
    ''' cascade stops because setting a box to the value it already has raises no CheckedChanged.
    ''' </summary>
    Private Sub ChkCust_CheckedChanged(sender As Object, e As EventArgs) Handles ChkCust.CheckedChanged
        If ChkCust.Checked Then
            ChkDate.Checked = False
        Else
            ChkDate.Checked = True
        End If
    End Sub

    Private Sub ChkDate_CheckedChanged(sender As Object, e As EventArgs) Handles ChkDate.CheckedChanged
        If ChkDate.Checked Then
            ChkCust.Checked = False
        Else
            ChkCust.Checked = True
        End If
    End Sub
End Class
