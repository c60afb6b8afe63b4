' Builds a customer listing on the form's shared C1 print document Pdoc and shows it through
' PreviewNew, either as a preview or for direct printing. Each button runs the same sequence:
' PrintCustList fills Pdoc with a page-header table and one body table, Pdoc.Generate lays it out,
' the dialog is shown, and Pdoc.Clear empties the document for the next run. Checkboxes choose the
' sort index, an active-only filter and whether address lines follow each customer. Pdoc is reused
' across runs and disposed only when the form closes.
Imports System.Windows.Forms
Imports C1.C1Preview
Imports C1.C1Preview.Export
Imports System.Drawing
Public Class PrCustList

#Region "PrCustList - FORM EVENTS"
    Private Sub PrCustList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pdoc is disposed here and not after each report, because both buttons reuse it and only
        ' clear it between runs.
        Pdoc.Dispose()
        GC.Collect()
    End Sub
    Private Sub PrCustList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter acts like Tab and moves to the next control; Handled stops the key's default
        ' action.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub PrCustList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Customer List")
        ToolTip.SetToolTip(btnPrint, "Print Customer List directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Customer List")
        ToolTip.SetToolTip(ChkDetail, "Print Customer Detail. Multiple lines per customer")
        ToolTip.SetToolTip(ChkCustId, "Check - To Sort Report by Customer Code")
        ToolTip.SetToolTip(ChkName, "Check - To Sort Report by Customer Name")
        ToolTip.SetToolTip(ChkActive, "Check - To print Active (Current) Customers only")
        Cursor.Current = Cursors.Default
    End Sub
#End Region
#Region "PrCustList - PUSHBUTTONS and CHECKBOXES"
    'EXIT/CLOSE FORM
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    'PRINT PREVIEW
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Cursor.Current = Cursors.WaitCursor
        ' The buttons are disabled so that a second click cannot start another build into Pdoc
        ' while one is running; they are enabled again at the end.
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        PrintCustList()
        Pdoc.Generate()
        Dim Prv As PreviewNew = New PreviewNew(Pdoc, "Print Customer List", False)
        Prv.ShowDialog(Me)
        Prv.Dispose()
        ' Clearing removes this run's tables so the next click starts from an empty body instead
        ' of adding a second table after the first.
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub
    'DIRECT PRINT
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        PrintCustList()
        Pdoc.Generate()
        ' The third argument True is the only difference from the preview handler's PreviewNew
        ' call.
        Dim Prv As PreviewNew = New PreviewNew(Pdoc, "Print Customer List", True)
        Prv.ShowDialog(Me)
        Prv.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
    End Sub
    'SORT CUSTOMER BY CODE
    Private Sub ChkCustId_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkCustId.CheckedChanged
        ' The two sort boxes exclude each other, but both may be unchecked. Clearing ChkName fires
        ' its handler, which then does nothing.
        If ChkCustId.Checked Then ChkName.Checked = False
    End Sub
    'SORT CUSTOMER BY NAME
    Private Sub ChkName_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkName.CheckedChanged
        If ChkName.Checked Then ChkCustId.Checked = False
    End Sub
#End Region
#Region "PrCustList - PRINT CUSTOMER LIST"
    Private Sub PrintCustList() 'PRINT CUSTOMER LISTING
        ' TblRow always holds the index of the next free row in Table3.
        Dim TblRow As Integer = 0, strAddr As String = ""
        Cursor.Current = Cursors.WaitCursor
        Dim Table As New RenderTable(Pdoc)
        Dim Table3 As New RenderTable(Pdoc)
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        ' The company name for the header is read from the first system-value record.
        TSysValueTable.First()
        'COMPANY HEADER
        Pdoc.PageLayout.PageHeader = Table
        Table.Cols(0).SizingMode = TableSizingModeEnum.Stretch
        Table.Cols(1).SizingMode = TableSizingModeEnum.Stretch
        Table.Cols(2).SizingMode = TableSizingModeEnum.Stretch
        Table.Style.Spacing.Bottom = "2mm"
        Table.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        Table.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        Table.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        ' The company name spans all three columns, and row 1 holds the left, centre and right
        ' header fields.
        Table.Cells(0, 0).SpanCols = 3
        Table.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        Table.Cells(0, 0).Text = GetStrData(TSysValueTable, "Company").ToString.Trim
        Table.Cells(0, 0).Style.FontSize = 12
        Table.Cells(0, 0).Style.FontBold = True
        Table.Cells(0, 0).Style.FontUnderline = True
        Table.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        Table.Cells(1, 0).Style.FontSize = 10
        Table.Cells(1, 0).Style.FontBold = True
        Table.Cells(1, 1).Text = "CUSTOMER LIST"
        Table.Cells(1, 1).Style.FontSize = 10
        Table.Cells(1, 1).Style.FontBold = True
        ' [PageNo] and [PageCount] are C1 tags that are replaced with real numbers when Pdoc is
        ' generated.
        Table.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        Table.Cells(1, 2).Style.FontSize = 10
        Table.Cells(1, 2).Style.FontBold = True
        'CUSTOMER HEADER LINE
        Table3.Cells(0, 0).Text = "Customer Code"
        Table3.Cells(0, 1).Text = "Customer Name"
        Table3.Cells(0, 2).Text = "Telephone #"
        Table3.Cells(0, 3).Text = "Cellular #"
        Table3.Cells(0, 4).Text = "FAX #"
        Table3.Cells(0, 5).Text = "Contact"
        TblRow = 0
        ' Row 0 is marked as a repeating header, so the column titles reprint at the top of each
        ' page that the table spans.
        Table3.RowGroups(0, 1).PageHeader = True
        Table3.Cols(0).Width = 1.4
        Table3.Cols(1).Width = 2.4
        Table3.Cols(2).Width = 1
        Table3.Cols(3).Width = 1
        Table3.Cols(4).Width = 1
        Table3.Cols(5).Width = 1.5

        Table3.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        Table3.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        Table3.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        Table3.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        ' Customer rows start at 1, below the title row.
        TblRow = 1
        'READ RECORDS
        Dim blnAddData As Boolean = True 'ADD RECORD TO REPORT
        Dim lngRecCnt As Long = 0
        lblMsg.Visible = True
        lblMsg.Text = "Processing Customer..."
        lblMsg.Refresh()
        'GET CUSTOMER RECORDS
        TCustomerTable.ActiveIndex = "CUSTOMER_CUSTID"
        ' The code index is the default, so the report is sorted by code when ChkName is
        ' unchecked, whether or not ChkCustId is checked.
        If ChkName.Checked = True Then TCustomerTable.ActiveIndex = "CUSTOMER_COMPANY"
        TCustomerTable.First() 'BEGINING TABLE RECORD POINTER
        While Not TCustomerTable.EndOfTable
            blnAddData = True
            If ChkActive.Checked = True Then
                ' When the active-only box is checked, inactive customers are skipped. They are
                ' still read but not counted.
                If Not GetBooleanData(TCustomerTable, "Active") Then blnAddData = False
            End If
            If blnAddData = True Then
                ' Only customers that are added are counted, so the total matches the filter.
                lngRecCnt = lngRecCnt + 1
                lblMsg.Text = "Processing Customer: " & GetStrData(TCustomerTable, "Cust_Id").ToString.Trim
                lblMsg.Refresh()
                Table3.Cells(TblRow, 0).Text = GetStrData(TCustomerTable, "Cust_Id").ToString.Trim
                Table3.Cells(TblRow, 1).Text = GetStrData(TCustomerTable, "Company").ToString.Trim
                Table3.Cells(TblRow, 2).Text = ReturnPhoneFormat(GetStrData(TCustomerTable, "Phone").ToString)
                Table3.Cells(TblRow, 3).Text = ReturnPhoneFormat(GetStrData(TCustomerTable, "CellNo").ToString)
                Table3.Cells(TblRow, 4).Text = ReturnPhoneFormat(GetStrData(TCustomerTable, "Fax").ToString)
                Table3.Cells(TblRow, 5).Text = GetStrData(TCustomerTable, "Contact").ToString.Trim
                Table3.Rows(TblRow).Style.Font = New Font("Times New Roman", 9, FontStyle.Regular)
                TblRow = TblRow + 1
                ' Detail lines put text only in the name column, and blank parts are skipped. For
                ' example, a customer with Addr1 and a city but no Addr2 takes three rows: the
                ' main row, Addr1 and the city line.
                If ChkDetail.Checked = True Then
                    'PRINT DETAIL LIST
                    'ADDRESS-1
                    If GetStrData(TCustomerTable, "Addr1").ToString.Trim.Length > 0 Then
                        Table3.Cells(TblRow, 1).Text = GetStrData(TCustomerTable, "Addr1").ToString.Trim
                        Table3.Rows(TblRow).Style.Font = New Font("Times New Roman", 9, FontStyle.Regular)
                        TblRow = TblRow + 1
                    End If
                    'ADDRESS-2
                    If GetStrData(TCustomerTable, "Addr2").ToString.Trim.Length > 0 Then
                        Table3.Cells(TblRow, 1).Text = GetStrData(TCustomerTable, "Addr2").ToString.Trim
                        Table3.Rows(TblRow).Style.Font = New Font("Times New Roman", 9, FontStyle.Regular)
                        TblRow = TblRow + 1
                    End If
                    'ADDRESS-3
                    strAddr = CityProv(GetStrData(TCustomerTable, "City").ToString, GetStrData(TCustomerTable, "Province").ToString,
                        GetStrData(TCustomerTable, "PostalCode").ToString)
                    ' The combined city, province and postal string is trimmed so that an
                    ' all-blank result adds no row.
                    strAddr = strAddr.ToString.Trim
                    If strAddr.ToString.Length > 0 Then
                        Table3.Cells(TblRow, 1).Text = strAddr.ToString.Trim
                        Table3.Rows(TblRow).Style.Font = New Font("Times New Roman", 9, FontStyle.Regular)
                        TblRow = TblRow + 1
                    End If
                End If
            End If
            TCustomerTable.Next() 'GET NEXT RECORD
        End While
        ' After the loop, TblRow points past the last data row, and that empty row is shaded as a
        ' separator. With two customers and no detail, rows 1 and 2 hold data, row 3 is shaded,
        ' row 4 is the total, row 5 is shaded and TblRow ends at 6.
        Table3.Rows(TblRow).Style.BackColor = Color.FromArgb(225, 225, 225)
        'TOTAL LINE
        TblRow = TblRow + 1
        Table3.Cells(TblRow, 0).Text = " TOTAL:"
        ' The mask groups thousands and always shows at least one digit. For example, 1234 prints
        ' as "1,234" and 0 prints as "0".
        Table3.Cells(TblRow, 1).Text = "Total Customers: " & Format(lngRecCnt, "###,###,##0")
        Table3.Rows(TblRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        TblRow = TblRow + 1
        Table3.Rows(TblRow).Style.BackColor = Color.FromArgb(225, 225, 225)
        TblRow = TblRow + 1
        ' CellStyle applies to every cell, while the bold 9-point fonts set on header and total
        ' rows keep their weight.
        Table3.CellStyle.FontSize = 9
        Table3.CellStyle.Padding.All = "1mm"
        Table3.Style.Borders.All = New LineDef("1pt", Color.Black)
        Table3.Style.GridLines.All = New LineDef("1pt", Color.Black)
        Table3.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        Table3.Style.GridLines.Vert = New LineDef("1pt", Color.Black)
        ' The table only becomes part of the report here. The caller then runs Pdoc.Generate to
        ' lay it out.
        Pdoc.Body.Children.Add(Table3)
        ' Setting these locals to Nothing or zero does not affect Pdoc, which still holds both
        ' tables until it is cleared.
        Table3 = Nothing
        Table = Nothing
        TblRow = 0
        strAddr = Nothing
        blnAddData = False
        lngRecCnt = 0
        lblMsg.Visible = False
    End Sub
#End Region
End Class
