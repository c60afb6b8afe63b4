Option Strict Off
Option Explicit On

Imports C1.Win.C1Input
Imports C1.C1Preview
Imports VB = Microsoft.VisualBasic
Public Class PrVendList

    Private Sub PrVendList_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The print document is released when the dialog closes.
        Pdoc.Dispose()
        'Normally, when an application starts, it reserves a certain amount of memory for itself.
        'As the application runs, it may increase the amount of memory reserved for itself.
        'If it releases memory, it is not immediately released back to the system for use by
        'other applications; the garbage collector must recover the memory first.
        'use the GC.Collect method to force the system to immediately attempt to reclaim the maximum 
        'amount of memory possible for the application.
        GC.Collect()
    End Sub
    Private Sub PrVendList_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' KeyPreview is on, so the form sees Enter first and turns it into a Tab to move to the
        ' next control.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrVendList_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(btnExit, "Close and Exit Print Vendor List")
        ToolTip.SetToolTip(btnPrint, "Print Vendor List directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Vendor List")
        ToolTip.SetToolTip(ChkDetail, "Print Vendor Detail. Multiple lines per Vendor")
        ToolTip.SetToolTip(ChkVendId, "Check - To Sort Report by Vendor Code")
        ToolTip.SetToolTip(ChkName, "Check - To Sort Report by Vendor Name")

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPreview.Click

        Cursor.Current = Cursors.WaitCursor
        ' The buttons are disabled while the report is built and shown so another run cannot start
        ' at the same time.
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        PrintVendList()
        Pdoc.Generate()
        Dim vFRM As PreviewNew
        vFRM = New PreviewNew(Pdoc, "Print Vendor List", False)
        vFRM.ShowDialog(Me)
        vFRM.Dispose()
        ' PrintVendList adds a new table to the body on every call, so the document is cleared to
        ' keep the next run from repeating the list.
        Pdoc.Clear()
        'Normally, when an application starts, it reserves a certain amount of memory for itself.
        'As the application runs, it may increase the amount of memory reserved for itself.
        'If it releases memory, it is not immediately released back to the system for use by
        'other applications; the garbage collector must recover the memory first.
        'use the GC.Collect method to force the system to immediately attempt to reclaim the maximum 
        'amount of memory possible for the application.
        GC.Collect()

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPrint.Click

        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        Cursor.Current = Cursors.WaitCursor

        PrintVendList()
        Pdoc.Generate()
        'Shows Preview
        Dim vFRM As PreviewNew
        vFRM = New PreviewNew(Pdoc, "Print Vendor List", True)
        vFRM.Show(Me)
        vFRM.Dispose()
        Pdoc.Clear()
        'Normally, when an application starts, it reserves a certain amount of memory for itself.
        'As the application runs, it may increase the amount of memory reserved for itself.
        'If it releases memory, it is not immediately released back to the system for use by
        'other applications; the garbage collector must recover the memory first.
        'use the GC.Collect method to force the system to immediately attempt to reclaim the maximum 
        'amount of memory possible for the application.
        GC.Collect()

        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True

    End Sub

    ''' <summary>
    ''' Checking one sort box clears the other, but unchecking never re-checks the other, so both
    ''' may end up clear.
    ''' </summary>
    Private Sub ChkVendId_CheckedChanged(sender As Object, e As EventArgs) Handles ChkVendId.CheckedChanged
        If ChkVendId.Checked Then
            ChkName.Checked = False
        End If
    End Sub
    Private Sub ChkName_CheckedChanged(sender As Object, e As EventArgs) Handles ChkName.CheckedChanged
        If ChkName.Checked Then
            ChkVendId.Checked = False
        End If
    End Sub

    Private Sub PrintVendList()
        Dim iRow As Integer
        Dim vStr As String = ""
        Dim oRTable As RenderTable
        Dim oRTable2 As RenderTable

        oRTable = New C1.C1Preview.RenderTable(Pdoc)
        oRTable2 = New C1.C1Preview.RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        ' The company name for the header is read from the first record of the system values
        ' table.
        TSysValueTable.First()

        Pdoc.PageLayout.PageHeader = oRTable

        ' Fixed sizing stops the three header columns from resizing to fit their text.
        CType(oRTable.Cols.Item(0), TableVector).SizingMode = TableSizingModeEnum.Fixed
        CType(oRTable.Cols.Item(1), TableVector).SizingMode = TableSizingModeEnum.Fixed
        CType(oRTable.Cols.Item(2), TableVector).SizingMode = TableSizingModeEnum.Fixed
        oRTable.Style.Spacing.Bottom = "2mm"

        CType(oRTable.Cols.Item(0), TableVector).Style.TextAlignHorz = AlignHorzEnum.Left
        CType(oRTable.Cols.Item(1), TableVector).Style.TextAlignHorz = AlignHorzEnum.Center
        CType(oRTable.Cols.Item(2), TableVector).Style.TextAlignHorz = AlignHorzEnum.Right

        ' The company name cell spans all three header columns so it centres across the page.
        oRTable.Cells.Item(0, 0).SpanCols = 3
        oRTable.Cells.Item(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        oRTable.Cells.Item(0, 0).Text = DBFOpen.GetStrData(TSysValueTable, "Company").ToString.Trim
        oRTable.Cells.Item(0, 0).Style.FontSize = 12
        oRTable.Cells.Item(0, 0).Style.FontBold = True
        oRTable.Cells.Item(0, 0).Style.FontUnderline = True

        oRTable.Cells.Item(1, 0).Text = "Date: " & VB.Format(Now.Date, "MMM dd, yyyy")
        oRTable.Cells.Item(1, 0).Style.FontSize = 10
        oRTable.Cells.Item(1, 0).Style.FontBold = True
        oRTable.Cells.Item(1, 1).Text = "VENDOR LIST"
        oRTable.Cells.Item(1, 1).Style.FontSize = 10
        oRTable.Cells.Item(1, 1).Style.FontBold = True
        ' [PageNo] and [PageCount] are tags that C1PrintDocument fills in per page when the
        ' document is generated.
        oRTable.Cells.Item(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        oRTable.Cells.Item(1, 2).Style.FontSize = 10
        oRTable.Cells.Item(1, 2).Style.FontBold = True

        'print the second table line
        iRow = 0

        ' Row 0 is a page header of the table, so the column titles repeat at the top of every
        ' page the vendor list spills onto.
        oRTable2.RowGroups(0, 1).PageHeader = True

        oRTable2.Cells.Item(0, 0).Text = "Vendor Code"
        oRTable2.Cells.Item(0, 1).Text = "Vendor Name"
        oRTable2.Cells.Item(0, 2).Text = "Telephone #"
        oRTable2.Cells.Item(0, 3).Text = "Cellular #"
        oRTable2.Cells.Item(0, 4).Text = "FAX #"
        oRTable2.Cells.Item(0, 5).Text = "Contact"

        CType(oRTable2.Rows.Item(0), TableVector).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        CType(oRTable2.Rows.Item(0), TableVector).Style.TextAlignVert = AlignVertEnum.Center
        CType(oRTable2.Rows.Item(0), TableVector).Style.TextAlignHorz = AlignHorzEnum.Center
        CType(oRTable2.Rows.Item(0), TableVector).Style.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))

        oRTable2.Cols.Item(0).Width = 1.4
        oRTable2.Cols.Item(1).Width = 2.5
        oRTable2.Cols.Item(2).Width = 1
        oRTable2.Cols.Item(3).Width = 1
        oRTable2.Cols.Item(4).Width = 1
        oRTable2.Cols.Item(5).Width = 1.3

        ' Data starts at row 1 because row 0 holds the repeating column titles.
        iRow = 1
        Dim SubCount As Long = 0
        ' The loop runs on the UI thread, so Refresh is needed to repaint the progress label on
        ' each vendor.
        lblMsg.Visible = True
        lblMsg.Text = "Processing Vendor..."
        lblMsg.Refresh()

        ' Vendor code order is the default. Only a checked ChkName switches to name order, so with
        ' both boxes cleared the list still sorts by code.
        TVendorTable.ActiveIndex = "VENDOR_VENDOR"
        If ChkName.Checked Then
            TVendorTable.ActiveIndex = "VENDOR_NAME"
        End If
        TVendorTable.First()
        Do While Not TVendorTable.EndOfTable()
            ' SubCount counts vendor records, not table rows, so address lines added by ChkDetail
            ' do not inflate the total.
            SubCount += 1
            lblMsg.Text = "Processing Vendor: " & DBFOpen.GetStrData(TVendorTable, "Vendor").ToString.Trim()
            lblMsg.Refresh()

            oRTable2.Cells.Item(iRow, 0).Text = DBFOpen.GetStrData(TVendorTable, "Vendor").ToString.Trim()
            oRTable2.Cells.Item(iRow, 1).Text = DBFOpen.GetStrData(TVendorTable, "Name").ToString.Trim()
            oRTable2.Cells.Item(iRow, 2).Text = ReturnPhoneFormat(DBFOpen.GetStrData(TVendorTable, "Phone").ToString)
            oRTable2.Cells.Item(iRow, 3).Text = ReturnPhoneFormat(DBFOpen.GetStrData(TVendorTable, "CellNo").ToString)
            oRTable2.Cells.Item(iRow, 4).Text = ReturnPhoneFormat(DBFOpen.GetStrData(TVendorTable, "Fax").ToString)
            oRTable2.Cells.Item(iRow, 5).Text = DBFOpen.GetStrData(TVendorTable, "Contact").ToString.Trim()

            CType(oRTable2.Rows.Item(iRow), TableVector).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)

            iRow += 1

            ' Detail lines put text only in the name column. An empty address part is skipped, so
            ' a vendor with no address gets no blank rows.
            If ChkDetail.Checked Then

                'print Address1
                If DBFOpen.GetStrData(TVendorTable, "Addr1").ToString.Trim().Length > 0 Then
                    oRTable2.Cells.Item(iRow, 1).Text = DBFOpen.GetStrData(TVendorTable, "Addr1").ToString.Trim()
                    CType(oRTable2.Rows.Item(iRow), TableVector).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                    iRow += 1
                End If

                'print Address2
                If DBFOpen.GetStrData(TVendorTable, "Addr2").ToString.Trim().Length > 0 Then
                    oRTable2.Cells.Item(iRow, 1).Text = DBFOpen.GetStrData(TVendorTable, "Addr2").ToString.Trim()
                    CType(oRTable2.Rows.Item(iRow), TableVector).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                    iRow += 1
                End If

                'print City, Province and PostalCode
                vStr = CityProv(DBFOpen.GetStrData(TVendorTable, "City").ToString, DBFOpen.GetStrData(TVendorTable, "Province").ToString, DBFOpen.GetStrData(TVendorTable, "PostalCode").ToString)
                ' City, province and postal code are combined and trimmed; the line is only
                ' printed if something is left.
                vStr = vStr.ToString.Trim()
                If vStr.ToString.Length > 0 Then
                    oRTable2.Cells.Item(iRow, 1).Text = vStr.ToString.Trim()
                    CType(oRTable2.Rows.Item(iRow), TableVector).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                    iRow += 1
                End If

            End If
            TVendorTable.Next()

        Loop

        ' An empty shaded row separates the last vendor from the total. A second shaded row closes
        ' the table after the total.
        CType(oRTable2.Rows.Item(iRow), TableVector).Style.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))

        iRow += 1

        'print Total
        oRTable2.Cells.Item(iRow, 0).Text = " TOTAL:"
        ' Shows the count with thousands separators and at least one digit, for example 1234
        ' becomes "1,234" and 0 becomes "0".
        oRTable2.Cells.Item(iRow, 1).Text = "Total Vendors: " & VB.Format(SubCount, "###,###,##0")
        CType(oRTable2.Rows.Item(iRow), TableVector).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
        iRow += 1

        CType(oRTable2.Rows.Item(iRow), TableVector).Style.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))

        ' Table-wide padding, borders and grid lines are set once here, after all rows exist. Row
        ' fonts were set row by row above.
        oRTable2.CellStyle.FontSize = 9
        oRTable2.CellStyle.Padding.All = "1mm"
        oRTable2.Style.Borders.All = New LineDef("1pt", System.Drawing.Color.Black)

        oRTable2.Style.GridLines.All = New LineDef("1pt", System.Drawing.Color.Black)
        oRTable2.Style.GridLines.Horz = New LineDef("1pt", System.Drawing.Color.Black)
        oRTable2.Style.GridLines.Vert = New LineDef("1pt", System.Drawing.Color.Black)

        Pdoc.Body.Children.Add(oRTable2)
        oRTable2 = Nothing
        oRTable = Nothing
        iRow = Nothing
        vStr = Nothing
        SubCount = Nothing
        lblMsg.Visible = False
    End Sub

End Class
