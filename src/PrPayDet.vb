Imports C1.C1Preview

''' <summary>
''' Payables paid list by date paid: each vendor payment (PAYCASH) made in the date range, with the
''' payable invoices it paid (PAYDET), and vendor and grand totals.
''' </summary>
Public Class PrPayDet
    ' The vendor look-up and check, the page header, the list's look and the preview are PrPayAge's.

    Private Sub PrPayDet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Pdoc belongs to this form and is disposed with it, then a collection is forced.
        Pdoc.Dispose()
        System.GC.Collect()
    End Sub

    Private Sub PrPayDet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview is on, so Enter anywhere on the form moves focus like Tab.
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrPayDet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.btnExit, "Close and Exit Print Payables Paid List")
        ToolTip.SetToolTip(Me.btnPrint, "Print Payables Paid List directly to Printer")
        ToolTip.SetToolTip(Me.btnPreview, "Preview Payables Paid List")
        ToolTip.SetToolTip(Me.C1DFromDate, "Print From Date Paid")
        ToolTip.SetToolTip(Me.C1DToDate, "Print To Date Paid")
        ToolTip.SetToolTip(Me.txtVendor, "Enter Vendor Code or leave blank for all - Press F5 or Double Click to Search / Browse Vendor File")
        ' The default range is the last 30 days up to and including today.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Preview shows the list modally; Print sends it straight to the printer.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click, btnPrint.Click
        ' OrElse tests for empty boxes before CDate reads them. A From date later than the To date
        ' is rejected, while both on the same day is allowed.
        If C1DFromDate.ValueIsDbNull OrElse C1DToDate.ValueIsDbNull OrElse CDate(C1DFromDate.Value).Date > CDate(C1DToDate.Value).Date Then
            MsgBox("Error in Date Paid Range!", MsgBoxStyle.OkOnly, "Date Paid Range Validation")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        PrintPaidList()
        ' ShowList generates the document, shows it, and clears Pdoc for the next run.
        PrPayAge.ShowList(Me, Pdoc, "Print Payables Paid List by Date Paid", sender Is btnPrint)
    End Sub

    Private Sub txtVendor_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVendor.DoubleClick
        PrPayAge.LookVendor(txtVendor)
    End Sub

    Private Sub txtVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F5 Then
            e.Handled = True
            PrPayAge.LookVendor(txtVendor)
        End If
    End Sub

    Private Sub txtVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor.Validating
        ' An unknown code clears the box and cancels validation, so focus stays on it.
        PrPayAge.CheckVendor(txtVendor, lblVendName, e)
    End Sub

    ''' <summary>
    ''' Writes one totals row with the invoices paid (column 5) and the payments (column 6). Returns
    ''' the next free row.
    ''' </summary>
    Private Function TotalRow(ByVal tbl As RenderTable, ByVal iRow As Integer, ByVal cText As String, ByVal aTot() As Double) As Integer
        ' The label spans columns 0 to 2, and columns 3 and 4 stay blank in totals rows.
        tbl.Cells(iRow, 0).SpanCols = 3
        tbl.Cells(iRow, 0).Text = cText
        tbl.Cells(iRow, 5).Text = Format(aTot(5), "$###,###,##0.00")
        tbl.Cells(iRow, 6).Text = Format(aTot(6), "$###,###,##0.00")
        tbl.Rows(iRow).Style.FontBold = True
        Return iRow + 1
    End Function

    Private Sub PrintPaidList()
        ' Both arrays run from 0 to 6 so their indices match the table columns; only 5 (invoices
        ' paid) and 6 (payments) are used.
        Dim aVnd(6), aGrand(6) As Double
        Dim iRow As Integer
        Dim nTrans As Long
        Dim nAmt As Double
        ' The dates can be read directly because btnPreview_Click has already rejected empty
        ' boxes.
        Dim dFrom As Date = C1DFromDate.Value
        Dim dTo As Date = C1DToDate.Value
        ' A blank vendor code leaves the vendor condition out of the filter, so all vendors are
        ' listed.
        Dim cVend As String = SysFunc.FillInSpace(txtVendor.Text.ToString, 20)
        Dim cVendor As String
        Dim tblDetail As New RenderTable(Pdoc)

        PrPayAge.PageHeader(Pdoc, "PAYABLES PAID LIST BY DATE PAID", "FROM Date Paid: " & Format(dFrom, "MMM dd, yyyy") & " TO: " & Format(dTo, "MMM dd, yyyy"))

        ' Row 0 holds the column titles and repeats on every page. A payment fills columns 0-2
        ' and 6; each invoice it paid follows in columns 3-5.
        PrPayAge.TitleRow(tblDetail, "DATE PAID", "PAY TYPE", "CHEQUE #", "INVOICE #", "INV. DATE", "AMOUNT PAID", "PAYMENT")
        tblDetail.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right
        tblDetail.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Right
        iRow = 1

        lblMsg.Visible = True
        lblMsg.Text = "Processing Payables Paid List..."
        lblMsg.Refresh()

        ' PAYCASH_VENDOR keeps each vendor's payments together, in payment order.
        SysVar.TPayCashTable.ActiveIndex = "PAYCASH_VENDOR"
        ' Both date bounds are inclusive.
        SysVar.TPayCashTable.SetFilter("PAYDATE >= '" & SysFunc.RetDBFromDateFormatTime(dFrom.Date) & "' AND PAYDATE <= '" & SysFunc.RetDBDateFormatTime(dTo.Date) & "'" & _
            If(cVend.Trim.Length > 0, " AND VENDOR = " & SysFunc.PrepareStr(cVend), ""), True)
        SysVar.TPayCashTable.First()
        ' The index is set once, before the loop, for the Find that each payment does.
        SysVar.TPayDetTable.ActiveIndex = "PAYDET_PAYTRANS"
        Do While Not SysVar.TPayCashTable.EndOfTable
            ' Clears all seven slots for each vendor, so one vendor's totals never carry into the
            ' next.
            Array.Clear(aVnd, 0, 7)
            cVendor = DBFOpen.GetStrData(SysVar.TPayCashTable, "Vendor").ToString
            iRow = PrPayAge.VendorRow(tblDetail, iRow, cVendor, 7)

            ' Runs while the vendor code stays the same; the first payment of another vendor ends
            ' the group and the outer loop starts its heading.
            Do While DBFOpen.GetStrData(SysVar.TPayCashTable, "Vendor").ToString = cVendor And Not SysVar.TPayCashTable.EndOfTable
                ' PayTrans links the payment to its PAYDET lines.
                nTrans = DBFOpen.GetInt64Data(SysVar.TPayCashTable, "PayTrans")
                tblDetail.Cells(iRow, 0).Text = Format(SysVar.TPayCashTable.Get("PayDate").Value, "MMM dd, yyyy")
                tblDetail.Cells(iRow, 1).Text = DBFOpen.GetStrData(SysVar.TPayCashTable, "PayType").ToString.Trim
                tblDetail.Cells(iRow, 2).Text = DBFOpen.GetStrData(SysVar.TPayCashTable, "CheqNo").ToString.Trim
                tblDetail.Cells(iRow, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TPayCashTable, "Amount"), "$###,###,##0.00")
                aVnd(6) = Math.Round(aVnd(6) + DBFOpen.GetDoubleData(SysVar.TPayCashTable, "Amount"), 2)
                ' The payment takes one row, and the invoices it paid follow on the rows below it.
                iRow = iRow + 1

                ' Find positions on the first detail line of this payment, and the loop reads
                ' until PayTrans changes. A payment with no detail lines prints only its own row.
                If SysVar.TPayDetTable.Find("PAYTRANS:" & nTrans, "PAYDET_PAYTRANS", False, False) Then
                    Do While DBFOpen.GetInt64Data(SysVar.TPayDetTable, "PayTrans") = nTrans And Not SysVar.TPayDetTable.EndOfTable
                        nAmt = DBFOpen.GetDoubleData(SysVar.TPayDetTable, "Amount")
                        tblDetail.Cells(iRow, 3).Text = DBFOpen.GetStrData(SysVar.TPayDetTable, "InvoiceNum").ToString.Trim
                        ' The payable invoice is found by PayId only to show its date; when it is
                        ' not found, the date cell stays blank.
                        If SysVar.TPayableTable.Find("PAYID:" & DBFOpen.GetInt64Data(SysVar.TPayDetTable, "PayId"), "PAYABLE_PAYID", False, False) Then
                            tblDetail.Cells(iRow, 4).Text = Format(SysVar.TPayableTable.Get("InvDate").Value, "MMM dd, yyyy")
                        End If
                        tblDetail.Cells(iRow, 5).Text = Format(nAmt, "$###,###,##0.00")
                        ' A payment of $300.00 that paid invoices of $100.00 and $200.00 adds
                        ' 300.00 to column 5 and 300.00 to column 6.
                        aVnd(5) = Math.Round(aVnd(5) + nAmt, 2)
                        iRow = iRow + 1
                        SysVar.TPayDetTable.Next()
                    Loop
                End If
                SysVar.TPayCashTable.Next()
            Loop

            ' Adding 1 leaves a blank row between vendor groups.
            iRow = TotalRow(tblDetail, iRow, " VENDOR TOTALS:", aVnd) + 1
            aGrand(5) = Math.Round(aGrand(5) + aVnd(5), 2)
            ' Grand totals are built from each vendor's rounded totals once the group is finished.
            aGrand(6) = Math.Round(aGrand(6) + aVnd(6), 2)
        Loop
        ' With no payments in the range, this row is row 1 and shows $0.00.
        TotalRow(tblDetail, iRow, " GRAND TOTALS:", aGrand)

        PrPayAge.AddList(Pdoc, tblDetail)

        lblMsg.Visible = False
        ' reset the filtering that was done earlier
        SysVar.TPayCashTable.ResetFilter()
        ' Leaves the shared payment table unfiltered and at its first record.
        SysVar.TPayCashTable.First()
    End Sub

End Class
