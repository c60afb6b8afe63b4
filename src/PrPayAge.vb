Imports C1.C1Preview

''' <summary>
''' Payables aging list: the outstanding (DUE) payable invoices of one or all vendors, each
''' outstanding balance in the column of its age (current, 30-45, 45-60 or over 60 days from the
''' invoice date to the aging date), with vendor and grand totals.
''' </summary>
Public Class PrPayAge

    ' The Shared routines of this form serve PrPayDet too.
    Friend Shared Sub LookVendor(ByVal txtVendor As TextBox)
        Call New LookVend(txtVendor.Text).Pick(txtVendor)
    End Sub

    Private Sub PrPayAge_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Pdoc.Dispose()
        System.GC.Collect()
    End Sub

    Private Sub PrPayAge_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview is on, so Enter anywhere on the form moves focus like Tab.
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrPayAge_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.btnExit, "Close and Exit Print Payables Aging List")
        ToolTip.SetToolTip(Me.btnPrint, "Print Payables Aging List directly to Printer")
        ToolTip.SetToolTip(Me.btnPreview, "Preview Payables Aging List")
        ToolTip.SetToolTip(Me.C1DToDate, "Age Payable Invoices dated up to this date")
        ToolTip.SetToolTip(Me.txtVendor, "Enter Vendor Code or leave blank for all - Press F5 or Double Click to Search / Browse Vendor File")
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
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in Aging To Date!", MsgBoxStyle.OkOnly, "Aging To Date Validation")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        PrintAgeList()
        ShowList(Me, Pdoc, "Print Payables Aging List", sender Is btnPrint)
    End Sub

    Friend Shared Sub ShowList(ByVal f As Form, ByVal Pdoc As C1PrintDocument, ByVal cTitle As String, ByVal lPrint As Boolean)
        Pdoc.Generate()
        Dim PrevDlg As New PreviewNew(Pdoc, cTitle, lPrint)
        If lPrint Then PrevDlg.Show(f) Else PrevDlg.ShowDialog(f)
        PrevDlg.Dispose()
        ' Cleared so the next run does not add a second table to the same document.
        Pdoc.Clear()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub txtVendor_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVendor.DoubleClick
        LookVendor(txtVendor)
    End Sub

    Private Sub txtVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F5 Then
            e.Handled = True
            LookVendor(txtVendor)
        End If
    End Sub

    Private Sub txtVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor.Validating
        CheckVendor(txtVendor, lblVendName, e)
    End Sub

    Friend Shared Sub CheckVendor(ByVal txtVendor As TextBox, ByVal lblVendName As Label, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim TmpStr As String = SysFunc.FillInSpace(txtVendor.Text.ToString, 20)
        lblVendName.ResetText()
        If TmpStr.Trim.Length > 0 Then
            If SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(TmpStr.ToString), "VENDOR_VENDOR", False, False) Then
                lblVendName.Text = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim
            Else
                MsgBox("Vendor Code NOT on File.", MsgBoxStyle.Critical, "Vendor Code Validation")
                txtVendor.Clear()
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes one totals row: the label, then the invoice amount, the four age columns and the
    ''' outstanding total (columns 2 to 7). Returns the next free row.
    ''' </summary>
    Private Function TotalRow(ByVal tbl As RenderTable, ByVal iRow As Integer, ByVal cText As String, ByVal aTot() As Double) As Integer
        tbl.Cells(iRow, 0).SpanCols = 2
        tbl.Cells(iRow, 0).Text = cText
        For i As Integer = 2 To 7
            tbl.Cells(iRow, i).Text = Format(aTot(i), "$###,###,##0.00")
        Next
        tbl.Rows(iRow).Style.FontBold = True
        Return iRow + 1
    End Function

    Private Sub PrintAgeList()
        Dim aVnd(7), aGrand(7) As Double
        Dim iRow, nCol As Integer
        Dim nOut As Double
        Dim dTo As Date = C1DToDate.Value
        Dim dInv As Date
        Dim cVend As String = SysFunc.FillInSpace(txtVendor.Text.ToString, 20)
        Dim cVendor As String
        Dim tblDetail As New RenderTable(Pdoc)

        PageHeader(Pdoc, "PAYABLES AGING LIST", "Aging To Invoice Date: " & Format(dTo, "MMMM dd, yyyy"))

        ' Row 0 holds the column titles and repeats on every page.
        TitleRow(tblDetail, "INV. DATE", "INVOICE #", "INVOICE AMT.", "CURRENT", "30 - 45 DAYS", "45 - 60 DAYS", "> 60 DAYS", "OUTSTANDING")
        tblDetail.Cols(0).Width = 0.9
        tblDetail.Cols(1).Width = 1.0
        For nCol = 2 To 7
            tblDetail.Cols(nCol).Width = 1.0
            tblDetail.Cols(nCol).Style.TextAlignHorz = AlignHorzEnum.Right
        Next
        iRow = 1

        lblMsg.Visible = True
        lblMsg.Text = "Processing Payables Aging List..."
        lblMsg.Refresh()

        ' PAYABLE_VENDOR keeps each vendor's invoices together. The status literal keeps its
        ' trailing blank, as stored.
        SysVar.TPayableTable.ActiveIndex = "PAYABLE_VENDOR"
        SysVar.TPayableTable.SetFilter("INVDATE <= '" & SysFunc.RetDBDateFormatTime(dTo.Date) & "' AND STATUS = 'DUE '" & _
            If(cVend.Trim.Length > 0, " AND VENDOR = " & SysFunc.PrepareStr(cVend), ""), True)
        SysVar.TPayableTable.First()
        Do While Not SysVar.TPayableTable.EndOfTable
            Array.Clear(aVnd, 0, 8)
            cVendor = DBFOpen.GetStrData(SysVar.TPayableTable, "Vendor").ToString
            iRow = VendorRow(tblDetail, iRow, cVendor, 8)

            Do While DBFOpen.GetStrData(SysVar.TPayableTable, "Vendor").ToString = cVendor And Not SysVar.TPayableTable.EndOfTable
                dInv = SysVar.TPayableTable.Get("InvDate").Value
                nOut = DBFOpen.GetDoubleData(SysVar.TPayableTable, "OutStand")
                ' With an aging date of June 30, an invoice of May 31 is current, May 16 is 30-45,
                ' May 1 is 45-60 and April 30 is over 60 days.
                Select Case DateDiff(DateInterval.Day, dInv.Date, dTo.Date)
                    Case Is <= 30 : nCol = 3
                    Case Is <= 45 : nCol = 4
                    Case Is <= 60 : nCol = 5
                    Case Else : nCol = 6
                End Select
                tblDetail.Cells(iRow, 0).Text = Format(dInv, "MMM dd, yyyy")
                tblDetail.Cells(iRow, 1).Text = DBFOpen.GetStrData(SysVar.TPayableTable, "InvoiceNum").ToString.Trim
                tblDetail.Cells(iRow, 2).Text = Format(DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total"), "$###,###,##0.00")
                tblDetail.Cells(iRow, nCol).Text = Format(nOut, "$###,###,##0.00")
                tblDetail.Cells(iRow, 7).Text = Format(nOut, "$###,###,##0.00")
                ' Totals are rounded to cents after every addition so Double sums do not drift.
                aVnd(2) = Math.Round(aVnd(2) + DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total"), 2)
                aVnd(nCol) = Math.Round(aVnd(nCol) + nOut, 2)
                aVnd(7) = Math.Round(aVnd(7) + nOut, 2)
                iRow = iRow + 1
                SysVar.TPayableTable.Next()
            Loop

            iRow = TotalRow(tblDetail, iRow, " VENDOR TOTALS:", aVnd) + 1
            For nCol = 2 To 7
                aGrand(nCol) = Math.Round(aGrand(nCol) + aVnd(nCol), 2)
            Next
        Loop
        TotalRow(tblDetail, iRow, " GRAND TOTALS:", aGrand)

        AddList(Pdoc, tblDetail)

        lblMsg.Visible = False
        ' reset the filtering that was done earlier
        SysVar.TPayableTable.ResetFilter()
        SysVar.TPayableTable.First()
    End Sub

    ' The page, and the page header: company, date, cTitle and page number, then cLine.
    Friend Shared Sub PageHeader(ByVal Pdoc As C1PrintDocument, ByVal cTitle As String, ByVal cLine As String)
        Dim tblHeader As New RenderTable(Pdoc)
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        SysVar.TSysValueTable.First()
        Pdoc.PageLayout.PageHeader = tblHeader
        tblHeader.Style.Spacing.Bottom = "2mm"
        tblHeader.Style.FontBold = True
        tblHeader.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        tblHeader.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        tblHeader.Cells(0, 0).SpanCols = 3
        tblHeader.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        tblHeader.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim()
        tblHeader.Cells(0, 0).Style.FontSize = 12
        tblHeader.Cells(0, 0).Style.FontUnderline = True
        tblHeader.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        tblHeader.Cells(1, 1).Text = cTitle
        tblHeader.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        tblHeader.Cells(2, 0).SpanCols = 3
        tblHeader.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        tblHeader.Cells(2, 0).Text = cLine
    End Sub

    ' Row 0 of the list: the column titles, repeated on every page.
    Friend Shared Sub TitleRow(ByVal tbl As RenderTable, ByVal ParamArray aTitle() As String)
        tbl.RowGroups(0, 1).PageHeader = True
        For i As Integer = 0 To aTitle.Length - 1
            tbl.Cells(0, i).Text = aTitle(i)
        Next
        tbl.Rows(0).Style.FontBold = True
        tbl.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        tbl.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
    End Sub

    ' The vendor's name and code across nCols columns of row iRow. Returns the next free row.
    Friend Shared Function VendorRow(ByVal tbl As RenderTable, ByVal iRow As Integer, ByVal cVendor As String, ByVal nCols As Integer) As Integer
        tbl.Cells(iRow, 0).SpanCols = nCols
        tbl.Cells(iRow, 0).Text = SysFunc.GetVendorName(cVendor).Trim & "  " & cVendor.Trim
        tbl.Rows(iRow).Style.FontBold = True
        tbl.Rows(iRow).Style.BackColor = Color.FromArgb(225, 225, 225)
        Return iRow + 1
    End Function

    Friend Shared Sub AddList(ByVal Pdoc As C1PrintDocument, ByVal tbl As RenderTable)
        tbl.CellStyle.FontSize = 9
        tbl.CellStyle.Padding.All = "1mm"
        tbl.Style.GridLines.All = New LineDef("1pt", Color.Black)
        Pdoc.Body.Children.Add(tbl)
    End Sub

End Class
