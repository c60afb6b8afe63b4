' Builds, previews, prints and e-mails a single payment receipt as a C1 print document for the
' transaction number passed to the constructor. On load the form loads the logo bitmap and
' positions the shared receipts table on the receipt with that number. Every later builder reads
' whichever receipts, system-values, transaction, invoice and customer records are current in the
' shared SysVar tables, so those table cursors are state shared across the methods. Each button
' calls PrintReceipt, which clears the document and adds the page header, the page footer and then
' the body. The body places a customer table and a payment-info table side by side above a detail
' grid of every transaction row for the receipt. The caller then either generates the document and
' hands it to a viewer, or exports it to a PDF that an e-mail form attaches.
Imports System.Windows.Forms
Imports C1.C1Preview
Imports C1.Util.Win
Imports System.Drawing
Imports VB = Microsoft.VisualBasic
Imports C1.C1Report


Public Class PrPayRec
    ''' <summary>
    ''' Receipt and transaction number that every lookup is keyed on. It stays 0 when the
    ''' parameterless constructor is used, and it is reset to 0 when the form closes.
    ''' </summary>
    Private nTransNo As Int64

    Public Sub New()
        ' This call is required by the Win Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Chaining to New() first creates the designer controls, then stores the number that
    ''' PrPayRec_Load and the builders use for their lookups.
    ''' </summary>
    Friend Sub New(ByVal nTr As Long)
        Me.New()
        ' Add any initialization after the InitializeComponent() call

        nTransNo = nTr

    End Sub
    ''' <summary>
    ''' Rebuilds the whole receipt in Pdoc but does not render it, so callers must call Generate or
    ''' Export afterwards. The header and footer go into the page layout before the body tables are
    ''' added.
    ''' </summary>
    Private Sub PrintReceipt()
        ' Clearing first drops the objects from any earlier build, so repeated clicks do not stack
        ' a second receipt onto the first.
        Pdoc.Clear()
        Pdoc.AllowNonReflowableDocs = True
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"

        ' Document-wide defaults. Individual cells override the colour and size, such as the red
        ' company name and the red title row.
        Pdoc.Style.FontName = "Times New Roman"
        Pdoc.Style.TextColor = Color.Blue

        MakeHeader()

        MakeFooter()

        MakeBody()


    End Sub


    ''' <summary>
    ''' Releases the print document when the form closes, so no build can run into it after this
    ''' point.
    ''' </summary>
    Private Sub PrPayRec_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        nTransNo = 0
        Pdoc.Dispose()
        GC.Collect()
    End Sub


    ''' <summary>
    ''' Turns Enter into Tab so that pressing Enter moves focus to the next control. Marking the key
    ''' as handled stops the Enter key from being processed further.
    ''' </summary>
    Private Sub PrPayRec_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Loads the logo into the picture box, because MakeHeader builds its logo image from
    ''' PBox.Image. It also positions the shared receipts table on this receipt, so every builder
    ''' reads that receipt's fields.
    ''' </summary>
    Private Sub PrPayRec_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '... get the Logo filename from the Systems File
        Dim path As String = SysFunc.ReturnUserDataPath.ToString

        ' Moves to the first system-values record. MakeHeader and MakeFooter read the company
        ' name, address, phone and GST number from whatever record is current.
        SysVar.TSysValueTable.First()

        SysFunc.LoadSysLogoFile()

        '... get the Logo filename from the Systems File
        Dim fs As New System.IO.FileStream(path.ToString & "Logo.Bmp", System.IO.FileMode.Open, System.IO.FileAccess.Read)
        ' FileMode.Open throws if Logo.Bmp is absent from the user data path. The decoded image is
        ' copied into a new Bitmap, so the picture box keeps its own copy after the Using block
        ' disposes the decoded image and the stream is closed.
        Using img As System.Drawing.Image = Bitmap.FromStream(fs)
            PBox.Image = New Bitmap(img)
        End Using
        fs.Close()

        '... tooltip initialization
        ToolTip.SetToolTip(btnPrint, "Print Payment Receipt directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Payment Receipt")
        ToolTip.SetToolTip(btnEMail, "E-Mail Payment Receipt")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Print Payment Receipt Screen")

        ' The index is made active before Find so the "TRANSNO:" key is matched against the
        ' receipts index. The Find result is not checked, so the builders read whatever record the
        ' table is left on.
        SysVar.TReceiptsTable.ActiveIndex = "RECEIPTS_TRANSNO"
        SysVar.TReceiptsTable.Find("TRANSNO:" & nTransNo, "RECEIPTS_TRANSNO", False, False)
        Cursor.Current = Cursors.Default

        path = Nothing
        fs = Nothing
    End Sub

    ''' <summary>
    ''' Disables all four buttons and shows a wait cursor while the receipt is built, so no other
    ''' button can start work on the same Pdoc. The buttons are re-enabled after the viewer window
    ''' has been opened.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        btnPreview.Enabled = False
        BtnExit.Enabled = False
        btnPrint.Enabled = False
        btnEMail.Enabled = False
        Cursor.Current = Cursors.WaitCursor

        Call PrintReceipt()


        ' Generate lays out the objects that PrintReceipt added into pages. It must run before the
        ' document is handed to the viewer.
        Pdoc.Generate()
        Dim PV As New PreviewNew(Pdoc, "Print Payment Receipt", True)
        PV.Show(Me)
        PV.Dispose()

        ' Empties the document once the viewer has been opened. The next build clears it again in
        ' any case.
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPreview.Enabled = True
        BtnExit.Enabled = True
        btnPrint.Enabled = True
        btnEMail.Enabled = True
    End Sub


    ''' <summary>
    ''' Follows the same build-and-generate path as printing, but opens the viewer modally with the
    ''' flag set to False. This handler therefore returns only after the viewer closes.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Cursor.Current = Cursors.WaitCursor

        Call PrintReceipt()

        Pdoc.Generate()

        Dim pV As New PreviewNew(Pdoc, "Print Payment Receipt", False)
        pV.ShowDialog(Me)
        pV.Dispose()

        Pdoc.Clear()
        GC.Collect()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Setting DialogResult closes the form when it is shown as a dialog, which raises FormClosing
    ''' and disposes Pdoc.
    ''' </summary>
    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.DialogResult = DialogResult.OK
    End Sub

 
    ''' <summary>
    ''' Builds the page-header table. Column 0 holds the logo spanning four rows, column 1 holds the
    ''' centred company name and contact block, and columns 2 and 3 are bold and hold only spaces.
    ''' </summary>
    Private Sub MakeHeader()

        Dim rptTable As New RenderTable(Pdoc)

        Pdoc.PageLayout.PageHeader = rptTable
        rptTable.Style.Borders.Bottom = LineDef.Default
        rptTable.Style.Spacing.Bottom = ".5mm"
        ' RequestedAbsolute sizing gives these columns their own widths, while column 1 takes the
        ' remaining width for the centred company text.
        rptTable.Cols(0).SizingMode = TableSizingModeEnum.RequestedAbsolute
        rptTable.Cols(2).SizingMode = TableSizingModeEnum.RequestedAbsolute
        rptTable.Cols(3).SizingMode = TableSizingModeEnum.RequestedAbsolute
        rptTable.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        rptTable.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        ' Measuring trailing spaces lets the space-only cells in column 2 reserve width instead of
        ' collapsing to nothing.
        rptTable.Style.MeasureTrailingSpaces = True

        Dim logo As New RenderImage(PBox.Image)
        logo.Height = "2.25cm"

        ' Marks rows 0 and 1 as a header group repeated at the top of each page.
        rptTable.RowGroups(0, 2).Header = TableHeaderEnum.Page
        '... first row Logo and Shop info
        rptTable.Cells(0, 0).RenderObject = logo
        rptTable.Cells(0, 0).SpanRows = 4
        rptTable.Cells(0, 1).Text = GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        rptTable.Cells(0, 1).Style.TextColor = Color.Red
        rptTable.Cells(0, 1).Style.FontSize = 18
        rptTable.Cells(0, 1).Style.FontUnderline = True
        Dim strTel As String = ""
        Dim strAdd As String = ""
        Dim strCity As String = ""
        Dim strEMail As String = ""

        '... combine address information
        strAdd = GetStrData(SysVar.TSysValueTable, "Addr1").ToString.Trim
        ' Example of the combined address line: Addr1 "12 Main St" with Addr2 "Unit 4" gives "12
        ' Main St   Unit 4". A non-empty city line from CityProv is then appended after another
        ' three spaces.
        If GetStrData(SysVar.TSysValueTable, "Addr2").ToString.Trim.Length > 0 Then
            strAdd = strAdd.ToString & "   " & GetStrData(SysVar.TSysValueTable, "Addr2").ToString.Trim
        End If
        '... city, state and postal code
        strCity = SysFunc.CityProv(GetStrData(SysVar.TSysValueTable, "City").ToString.Trim, GetStrData(SysVar.TSysValueTable, "Province").ToString.Trim, _
                                   GetStrData(SysVar.TSysValueTable, "PostalCode").ToString.Trim)
        If strCity.ToString.Trim.Length > 0 Then
            strAdd = strAdd.ToString.Trim & "   " & strCity.ToString.Trim
        End If
        '... telephone and fax
        strTel = "Telephone " & SysFunc.ReturnPhoneFormat(GetStrData(SysVar.TSysValueTable, "Phone").ToString)
        ' The "Telephone " prefix is always written, even when the phone field is blank. The fax
        ' part is added only when a fax number exists.
        If GetStrData(SysVar.TSysValueTable, "Fax").ToString.Trim.Length > 0 Then
            strTel = strTel.ToString & "   FAX  " & SysFunc.ReturnPhoneFormat(GetStrData(SysVar.TSysValueTable, "Fax").ToString)
        End If

        ' The e-mail address and the web site share one line, separated by two spaces. The Trim
        ' below removes the leading spaces left when only a web site is present.
        If GetStrData(SysVar.TSysValueTable, "EMail").ToString.Trim.Length > 0 Then
            strEMail = GetStrData(SysVar.TSysValueTable, "EMail").ToString.Trim
        End If
        '... check if web site (hotmail and google do not have web sites, so the WEBSITE field is blank)
        If GetStrData(SysVar.TSysValueTable, "WebSite").ToString.Trim.Length > 0 Then
            strEMail = strEMail.ToString & "  " & GetStrData(SysVar.TSysValueTable, "WebSite").ToString.Trim
        End If
        strEMail = strEMail.ToString.Trim


        rptTable.Cells(1, 1).Style.FontSize = 8
        ' The three contact lines are joined with CRLF into one cell that spans rows 1 to 4 and is
        ' vertically centred beside the logo.
        rptTable.Cells(1, 1).Text = strAdd.ToString & vbCrLf & strTel.ToString & vbCrLf & strEMail.ToString
        rptTable.Cells(1, 1).SpanRows = 4
        rptTable.Cells(1, 1).Style.FontItalic = True
        rptTable.Cells(1, 1).Style.TextAlignVert = AlignVertEnum.Center

        ' These space-only strings give column 2 a width in rows 1 to 3.
        rptTable.Cells(1, 2).Text = "                   "
        rptTable.Cells(2, 2).Text = "                   "
        rptTable.Cells(3, 2).Text = "                   "

        rptTable.Cols(2).Style.FontBold = True
        rptTable.Cols(3).Style.FontBold = True

        rptTable = Nothing
        logo = Nothing
        strTel = Nothing
        strAdd = Nothing
        strCity = Nothing
        strEMail = Nothing
    End Sub
    ''' <summary>
    ''' Builds the body. It is a two-column bordered table whose first row is the title with the
    ''' receipt number and whose second row holds the customer table on the left and the
    ''' payment-info table on the right. The detail grid of paid invoices follows below it.
    ''' </summary>
    Private Sub MakeBody()
        Dim rTable As New RenderTable(Pdoc)
        ' Restarts page numbering at 1 where this table begins, so [PageNo] in the footer counts
        ' from this receipt.
        rTable.PageNumberingChange = New PageNumberingChange(PageNumberingChangeModeEnum.RestartPage, 1)


        rTable.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        rTable.Rows(0).CellStyle.Padding.All = "1mm"
        rTable.RowGroups(0, 2).Header = TableHeaderEnum.Page
        rTable.Rows(0).Style.Borders.Top = LineDef.Default
        rTable.Rows(0).Style.Borders.Bottom = LineDef.Default
        rTable.Rows(0).Style.Borders.Right = LineDef.Default
        rTable.Rows(0).Style.Borders.Left = LineDef.Default
        rTable.Cells(0, 1).Style.Borders.Left = LineDef.Default

        rTable.Rows(0).Style.BackColor = Color.LightGray
        rTable.Cells(0, 0).SpanCols = 2
        ' Str puts a leading space before positive numbers, and Trim removes it. For receipt 1042
        ' the title ends "Receipt #: 1042".
        rTable.Cells(0, 0).Text = "CUSTOMER AND PAYMENT         Receipt #: " & Str(nTransNo).ToString.Trim
        rTable.Rows(0).Style.FontBold = True
        rTable.Rows(0).Style.FontSize = 14
        rTable.Rows(0).Style.TextColor = Color.Red
        '... put customer info and vehicle info into cell(1,0) and cell(1,1)

        Dim tCust As New RenderTable(Pdoc)
        ' FillCustInfo and FillVehicleInfo both move the shared transaction-table cursor.
        ' FillPayDetail repositions that cursor with its own Find, so calling it last still walks
        ' from the first matching row.
        tCust = FillCustInfo(tCust)

        Dim vInfo As New RenderTable(Pdoc)
        vInfo = FillVehicleInfo(vInfo)

        rTable.Cells(1, 0).RenderObject = tCust
        rTable.Cells(1, 1).RenderObject = vInfo

        Dim rDetail As New RenderTable(Pdoc)
        rDetail = FillPayDetail(rDetail)
        rDetail.Style.GridLines.All = LineDef.Default
        rDetail.Style.GridLines.Horz = LineDef.Default
        rDetail.Style.GridLines.Vert = LineDef.Default

        ' The title and customer table is added before the detail grid, which fixes the order in
        ' which they print.
        Pdoc.Body.Children.Add(rTable)
        Pdoc.Body.Children.Add(rDetail)

        rTable = Nothing
        rDetail = Nothing
        vInfo = Nothing
        tCust = Nothing
    End Sub
    ''' <summary>
    ''' Writes one grid row for each transaction row of this receipt and pads the grid to a minimum
    ''' height. It then adds the receipt total and the tax totals derived from the invoices paid.
    ''' </summary>
    Private Function FillPayDetail(ByVal rDetail As RenderTable) As RenderTable
        rDetail.CellStyle.Padding.All = "1mm"
        rDetail.Style.FontSize = 10

        ' Marks the first four rows as a group repeated at the top of each page.
        rDetail.RowGroups(0, 4).Header = TableHeaderEnum.Page
        rDetail.Rows(0).Style.TextColor = Color.Black
        rDetail.Rows(0).Style.BackColor = Color.LightGray
        rDetail.Cells(0, 0).Text = "INVOICE"
        rDetail.Cells(0, 1).Text = "DATE PAID"
        rDetail.Cells(0, 2).Text = "CHEQUE # / REF. #"
        rDetail.Cells(0, 3).Text = "AMOUNT PAID"

        ' Columns 0, 1 and 3 take their own widths, and column 2 (cheque or reference number) gets
        ' the rest.
        rDetail.Cols(0).SizingMode = TableSizingModeEnum.RequestedAbsolute
        rDetail.Cols(1).SizingMode = TableSizingModeEnum.RequestedAbsolute
        rDetail.Cols(3).SizingMode = TableSizingModeEnum.RequestedAbsolute
        rDetail.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right

        rDetail.Rows(0).Style.FontBold = True

        ' Row 0 is the heading row, so payment rows start at 1.
        Dim nRow As Integer = 1

        Dim gst As Double = 0.0
        Dim pst As Double = 0.0
        Dim oth As Double = 0.0
        Dim CustId As Long = 0
        Dim dTot As Double
        Dim GSTX As Double = 0
        Dim PSTX As Double = 0
        Dim OTHX As Double

        SysVar.TTransTable.ActiveIndex = "TRANS_TRANSNO"

        ' Find positions the cursor on the first record with this transaction number. The loop
        ' then walks forward until the number changes or the table ends, so it depends on the
        ' TRANS_TRANSNO ordering set just above.
        SysVar.TTransTable.Find("TRANSNO:" & nTransNo, "TRANS_TRANSNO", False, False)
        While GetInt64Data(SysVar.TTransTable, "TransNo") = nTransNo And SysVar.TTransTable.EndOfTable = False


            ' The transaction total is negated here and again in the amount column. A stored
            ' -56.50 is compared with the invoice total as 56.50 and printed as $56.50.
            dTot = GetDoubleData(SysVar.TTransTable, "Total") * -1
            ' CustId holds the invoice number of this transaction row, which is used to fetch that
            ' invoice's taxes.
            CustId = GetInt64Data(SysVar.TTransTable, "Invoice")

            If SysVar.TInvoiceTable.Find("INVOICE:" & CustId, "INVOICE_INVOICE", False, False) Then
                ' A payment equal to the invoice total adds that invoice's full GST, PST and other
                ' tax to the running totals.
                If dTot = GetDoubleData(SysVar.TInvoiceTable, "Total") Then
                    gst += GetDoubleData(SysVar.TInvoiceTable, "Gst")
                    pst += GetDoubleData(SysVar.TInvoiceTable, "Pst")
                    oth += GetDoubleData(SysVar.TInvoiceTable, "OtherTax1")
                ElseIf dTot <> 0.0 And GetDoubleData(SysVar.TInvoiceTable, "Total") <> 0.0 Then
                    dTot = dTot / GetDoubleData(SysVar.TInvoiceTable, "Total")
                    GSTX = GetDoubleData(SysVar.TInvoiceTable, "Gst")
                    PSTX = GetDoubleData(SysVar.TInvoiceTable, "Pst")
                    OTHX = GetDoubleData(SysVar.TInvoiceTable, "OtherTax1")

                    If GSTX <> 0.0 Then
                        GSTX = GSTX * dTot
                    End If
                    If PSTX <> 0.0 Then
                        PSTX = PSTX * dTot
                    End If
                    If OTHX <> 0.0 Then
                        OTHX = OTHX * dTot
                    End If
                    gst = gst + GSTX
                    pst = pst + PSTX
                    oth = oth + OTHX
                End If
            End If

            ' The row is written even when the invoice is not found; only the tax totals skip it.
            rDetail.Cells(nRow, 0).Text = GetInt64Data(SysVar.TTransTable, "Invoice")
            rDetail.Rows(nRow).Style.TextColor = Color.Blue
            ' A null transaction date leaves the date cell empty rather than formatting a null
            ' value.
            If SysVar.TTransTable.Get("TransDate").IsNull = False Then
                rDetail.Cells(nRow, 1).Text = Format(SysVar.TTransTable.Get("TransDate").Value, "MMM dd, yyyy")
            End If

            rDetail.Cells(nRow, 2).Text = GetStrData(SysVar.TTransTable, "CheqNo").ToString.Trim
            rDetail.Cells(nRow, 3).Text = Format(GetDoubleData(SysVar.TTransTable, "Total") * -1, "$###,###,##0.00")
            rDetail.Rows(nRow).Style.TextColor = Color.Blue
            rDetail.Rows(nRow).Style.FontBold = False
            nRow = nRow + 1

            ' Advancing the cursor here is what lets the loop reach the next matching record and
            ' eventually stop.
            SysVar.TTransTable.Next()
        End While

        ' Pads the grid with blank rows up to row 16 so the totals sit at the same height on short
        ' receipts. The loop bounds are fixed when it starts. With three payment rows, nRow is 4,
        ' rows 4 to 16 are padded, and nRow ends at 17. With 16 or more payment rows, nothing is
        ' padded.
        Dim nExtra As Integer = nRow
        For nExtra = nRow To 16
            rDetail.Cells(nRow, 1).Text = " "

            nRow = nRow + 1
        Next

        ' A full-width empty row separates the payment rows from the totals.
        rDetail.Cells(nRow, 0).SpanCols = 4

        nRow = nRow + 1
        rDetail.Cells(nRow, 2).Style.TextAlignHorz = AlignHorzEnum.Right
        rDetail.Cells(nRow, 2).Text = "TOTAL PAYMENT:"
        ' The total shown comes from the receipt's Amount field, not from adding up the rows
        ' above.
        rDetail.Cells(nRow, 3).Text = Format(GetDoubleData(SysVar.TReceiptsTable, "Amount"), "$###,###,##0.00")
        rDetail.Rows(nRow).Style.TextColor = Color.Blue
        rDetail.Rows(nRow).Style.FontBold = True
        nRow = nRow + 1

        ' The tax line always shows the GST total, even when it is zero. The PST and other-tax
        ' parts are appended only when non-zero, each with its configured label.
        rDetail.Cells(nRow, 0).SpanCols = 4
        Dim strPaid As String = ""
        strPaid = " TOTAL " & SysVar.iGstText.ToString.Trim & " Paid: " & Format(gst, "$###,###,##0.00")
        If pst <> 0.0 Then
            strPaid = strPaid.ToString.Trim & "    TOTAL " & SysVar.iPstText.ToString.Trim & " Paid: " & Format(pst, "$###,###,##0.00")
        End If

        If oth <> 0.0 Then
            strPaid = strPaid.ToString.Trim & "    TOTAL " & SysVar.iOtherTax1Text.ToString.Trim & " Paid: " & Format(oth, "$###,###,##0.00")
        End If
        rDetail.Cells(nRow, 0).Text = strPaid.ToString.Trim
        rDetail.Rows(nRow).Style.TextColor = Color.Blue
        rDetail.Rows(nRow).Style.FontBold = True

        nRow = nRow + 1

        nRow = 0
        gst = 0.0
        pst = 0.0
        CustId = 0
        dTot = 0.0
        GSTX = 0.0
        PSTX = 0.0
        OTHX = 0.0
        oth = 0.0

        strPaid = Nothing
        Return rDetail
    End Function

    ''' <summary>
    ''' Fills the left body cell with the payer's name and address block, the phone line and a
    ''' "Payment From" line. It returns the same table it was given.
    ''' </summary>
    Private Function FillCustInfo(ByVal rCust As RenderTable) As RenderTable

        ' Slots 1 to 6 hold the address lines in order; slot 0 is unused. Each slot starts as a
        ' single space, so the later Trim and Length checks never see Nothing.
        Dim textCust(6) As String
        Dim strPhone As String = ""
        Dim strCity As String = ""
        Dim strPayFrom As String = " "
        Dim strCustId As String = ""
        ' i is the next free slot. Optional lines (second company line, Addr2, city) advance it
        ' only when present, so later lines move up instead of leaving gaps.
        Dim i As Integer = 1

        For i = 1 To 6
            textCust(i) = " "
        Next

        '... added on June 30, 2012...
        '... if Cust_ID is blank in Receipts (there is No Customer Name) then search the TRANS file and the INVOICE file
        '... this is for INVOICE and RECEIPT which do not have a customer account... 
        '... start with the TRANS file because it has the "RECEIPTS" PAYMENT in it.. FOR THIS VERY REASON WE NEED THIS... then
        '... find the "POS/INV#" associated with it and get the invoice record
        '... finally get the "Billing To" Customer Name from the Invoice record.


        '... find the invoice number of this trans record.
        '... so get the TRANS record, then look for the invoice and the payment in the RECEIPTS FILE
        '... there are times when the RECEIPT has No Customer name (Cust_Id) but it is linked to an Invoice which has a customer name
        '... so, get the first TRANS record and find the Invoice associated with it and populate the data from the Invoice record
        If GetStrData(SysVar.TReceiptsTable, "Cust_Id").ToString.Trim.Length = 0 Then
            ' If either lookup fails, every slot stays a space and the phone stays empty. "Payment
            ' From" then shows the receipt's PaidBy, or a blank.
            If SysVar.TTransTable.Find("TRANSNO:" & nTransNo, "TRANS_TRANSNO", False, False) Then
                If SysVar.TInvoiceTable.Find("INVOICE:" & GetInt64Data(SysVar.TTransTable, "Invoice"), "INVOICE_INVOICE", False, False) Then
                    i = 1
                    textCust(i) = GetStrData(SysVar.TInvoiceTable, "BName").ToString.Trim
                    i = i + 1
                    strPayFrom = GetStrData(SysVar.TInvoiceTable, "BName").ToString.Trim

                    textCust(i) = GetStrData(SysVar.TInvoiceTable, "BAddr1").ToString.Trim
                    i = i + 1
                    If GetStrData(SysVar.TInvoiceTable, "BAddr2").ToString.Trim.Length > 0 Then
                        textCust(i) = GetStrData(SysVar.TInvoiceTable, "BAddr2").ToString.Trim
                        i = i + 1
                    End If

                    strCity = SysFunc.CityProv(GetStrData(SysVar.TInvoiceTable, "BCity").ToString, GetStrData(SysVar.TInvoiceTable, "BProvince").ToString, _
                                    GetStrData(SysVar.TInvoiceTable, "BPostalCode").ToString)
                    ' A city line of one character or less is treated as empty and skipped.
                    If strCity.ToString.Trim.Length > 1 Then
                        textCust(i) = strCity.ToString.Trim
                        i = i + 1
                    End If

                    strPhone = SysFunc.ReturnPhoneFormat(GetStrData(SysVar.TInvoiceTable, "Phone").ToString)

                End If
            End If
        Else
            '... end of Added code subroutine to include the customer name in the receipt.
            '... june 30, 2012.
            strCustId = GetStrData(SysVar.TReceiptsTable, "Cust_Id").ToString
            ' This branch can fill five slots (Company, Comp2, Addr1, Addr2, city), so i reaches
            ' at most 6 and stays within textCust.
            If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(strCustId.ToString), "CUSTOMER_CUSTID", False, False) Then
                i = 1
                textCust(i) = GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
                i = i + 1
                strPayFrom = GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim

                If GetStrData(SysVar.TCustomerTable, "Comp2").ToString.Trim.Length > 0 Then
                    textCust(i) = GetStrData(SysVar.TCustomerTable, "Comp2").ToString.Trim
                    i = i + 1
                End If

                textCust(i) = GetStrData(SysVar.TCustomerTable, "Addr1").ToString.Trim
                i = i + 1
                If GetStrData(SysVar.TCustomerTable, "Addr2").ToString.Trim.Length > 0 Then
                    textCust(i) = GetStrData(SysVar.TCustomerTable, "Addr2").ToString.Trim
                    i = i + 1
                End If


                strCity = SysFunc.CityProv(GetStrData(SysVar.TCustomerTable, "City").ToString, GetStrData(SysVar.TCustomerTable, "Province").ToString, _
                                GetStrData(SysVar.TCustomerTable, "PostalCode").ToString)
                If strCity.ToString.Trim.Length > 1 Then
                    textCust(i) = strCity.ToString.Trim
                    i = i + 1
                End If


                strPhone = SysFunc.ReturnPhoneFormat(GetStrData(SysVar.TCustomerTable, "Phone").ToString)

            End If
        End If


        '... which row to start at?
        Dim j As Integer = 1

        rCust.Cells(0, 0).Text = " "
        ' Rows 1 to 4 are always written, even when blank, so the block keeps at least four
        ' address rows. Slots 5 and 6 are written only when filled.
        rCust.Cells(j, 0).Text = textCust(1).ToString.Trim
        j = j + 1

        rCust.Cells(j, 0).Text = textCust(2).ToString.Trim
        j = j + 1
        rCust.Cells(j, 0).Text = textCust(3).ToString.Trim
        j = j + 1
        rCust.Cells(j, 0).Text = textCust(4).ToString.Trim
        j = j + 1
        If textCust(5).ToString.Trim.Length > 0 Then
            rCust.Cells(j, 0).Text = textCust(5).ToString.Trim
            j = j + 1
        End If
        If textCust(6).ToString.Trim.Length > 0 Then
            rCust.Cells(j, 0).Text = textCust(6).ToString.Trim
            j = j + 1
        End If

        ' strCity is reused here for the phone line. It stays empty when no phone was found.
        strCity = ""
        If strPhone.ToString.Trim.Length > 0 Then
            strCity = "Telephone: " & strPhone.ToString.Trim & vbCrLf
        End If
        rCust.Cells(j, 0).Text = " "
        j = j + 1
        strCity = strCity.ToString

        rCust.Cells(j, 0).Text = strCity.ToString
        ' After a blank spacer row, the phone line is bottom-aligned in its cell.
        rCust.Cells(j, 0).Style.TextAlignVert = AlignVertEnum.Bottom
        j = j + 1
        rCust.Cells(j, 0).Text = " "
        j = j + 1

        ' A non-blank PaidBy on the receipt replaces the name taken from the customer or the
        ' invoice.
        If GetStrData(SysVar.TReceiptsTable, "PaidBy").ToString.Trim.Length > 0 Then
            strPayFrom = GetStrData(SysVar.TReceiptsTable, "PaidBy").ToString.Trim
        End If

        rCust.Cells(j, 0).Text = "Payment From:  " & strPayFrom.ToString.Trim
        rCust.Style.FontBold = True

        textCust = Nothing
        strPhone = Nothing
        i = Nothing
        strCity = Nothing
        j = Nothing
        strPayFrom = Nothing
        strCustId = Nothing

        Return rCust

    End Function

    ''' <summary>
    ''' Fills the right body cell with label/value rows for the payment type, reference, dates and
    ''' total, plus the PST number from the customer or invoice. The rows are padded so the table
    ''' has at least seven rows.
    ''' </summary>
    Private Function FillVehicleInfo(ByVal vInfo As RenderTable) As RenderTable

        Dim strPstNo As String = ""
        Dim nRow As Integer

        '... get the PST number from the INVOICE FILE at the time of sale
        '... if Cust_ID is blank in Receipts then a customer is not associated with
        '... the invoice (a customer account does not exist for this invoice), so search the invoice file.
        '... find the invoice number of this trans record.
        '... so get the TRANS record, then look for the invoice and the payment in the RECEIPTS FILE
        '... there are times when the RECEIPT has No Customer name (Cust_Id) but it is linked to an Invoice which has a customer name
        '... so, get the first TRANS record and find the Invoice associated with it and populate the data from the Invoice record

        If GetStrData(SysVar.TReceiptsTable, "Cust_Id").ToString.Trim.Length = 0 Then
            ' Uses the same lookup rule as FillCustInfo. Without a customer id, the PST number
            ' comes from the invoice of the first transaction row; otherwise it comes from the
            ' customer record. A failed lookup just leaves the PST row out.
            If SysVar.TTransTable.Find("TRANSNO:" & nTransNo, "TRANS_TRANSNO", False, False) Then
                If SysVar.TInvoiceTable.Find("INVOICE:" & GetInt64Data(SysVar.TTransTable, "Invoice"), "INVOICE_INVOICE", False, False) Then
                    If GetStrData(SysVar.TInvoiceTable, "PstNo").ToString.Trim.Length > 0 Then
                        strPstNo = GetStrData(SysVar.TInvoiceTable, "PstNo").ToString.Trim
                    End If
                End If
            End If
        Else
            Dim strCustId As String = GetStrData(SysVar.TReceiptsTable, "Cust_Id").ToString
            If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(strCustId.ToString), "CUSTOMER_CUSTID", False, False) Then
                If GetStrData(SysVar.TCustomerTable, "PstNo").ToString.Trim.Length > 0 Then
                    strPstNo = GetStrData(SysVar.TCustomerTable, "PstNo").ToString.Trim
                End If
            End If
            strCustId = Nothing
        End If

        ' Column 0 holds right-aligned labels at their own width, so the values in column 1 start
        ' just after them.
        vInfo.Cols(0).SizingMode = TableSizingModeEnum.RequestedAbsolute

        vInfo.Cols(0).CellStyle.Padding.Left = "1mm"

        vInfo.Cols(1).CellStyle.Padding.Left = "2mm"

        vInfo.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Right

        vInfo.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Left

        vInfo.Cols(0).Style.FontBold = True
        vInfo.Cols(1).Style.FontBold = True

        vInfo.Cells(0, 0).Text = " "

        vInfo.Cells(1, 0).Text = "Payment Type: "
        vInfo.Cells(1, 1).Text = GetStrData(SysVar.TReceiptsTable, "PayType").ToString.Trim


        vInfo.Cells(2, 0).Text = "Cheque/Ref. #: "
        vInfo.Cells(2, 1).Text = GetStrData(SysVar.TReceiptsTable, "CheqNo").ToString.Trim

        vInfo.Cells(3, 0).Text = "Payment Date: "

        If SysVar.TReceiptsTable.Get("TransDate").IsNull = False Then
            vInfo.Cells(3, 1).Text = Format(SysVar.TReceiptsTable.Get("TransDate").Value, "MMM dd, yyyy")
        End If

        nRow = 4

        ' Only a pay type of exactly "CHEQUE" (after trimming) adds the cheque-date row, which
        ' shifts the later rows down by one.
        If GetStrData(SysVar.TReceiptsTable, "PayType").ToString.Trim = "CHEQUE" Then
            vInfo.Cells(nRow, 0).Text = "Cheque Date: "

            If SysVar.TReceiptsTable.Get("CheqDate").IsNull = False Then
                vInfo.Cells(nRow, 1).Text = Format(SysVar.TReceiptsTable.Get("CheqDate").Value, "MMM dd, yyyy")
            End If
            nRow = nRow + 1
        End If

        vInfo.Cells(nRow, 0).Text = "Total Payment: "
        vInfo.Cells(nRow, 1).Text = Format(GetDoubleData(SysVar.TReceiptsTable, "Amount"), "$###,###,##0.00")
        nRow = nRow + 1

        ' The row uses the configured PST label and is left out when no number was found.
        If strPstNo.ToString.Trim.Length > 0 Then
            vInfo.Cells(nRow, 0).Text = SysVar.iPstText.ToString.Trim & " No.: "
            vInfo.Cells(nRow, 1).Text = strPstNo.ToString.Trim
            nRow = nRow + 1
        End If

        ' Pads with blank rows through row 6. A non-cheque payment without a PST number puts the
        ' total at row 4, so rows 5 and 6 are padded. A cheque payment with a PST number fills row
        ' 6 itself, and nothing is added.
        If nRow <= 6 Then
            For nRow = nRow To 6
                vInfo.Cells(nRow, 0).Text = "  "

            Next
        End If


        vInfo.Style.FontBold = True
        vInfo.Style.FontSize = 10

        strPstNo = Nothing
        nRow = Nothing
        Return vInfo
    End Function
    ''' <summary>
    ''' Builds the page footer. It shows the GST number on the left when a GST label is configured
    ''' and a right-aligned page counter in column 2, leaving column 1 empty between them.
    ''' </summary>
    Private Sub MakeFooter()
        Dim rTable As New RenderTable(Pdoc)
        Pdoc.PageLayout.PageFooter = rTable

        If SysVar.iGstText.ToString.Trim.Length > 0 Then
            rTable.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left
            rTable.Cells(0, 0).Text = SysVar.iGstText.ToString.Trim & " #: " & GetStrData(SysVar.TSysValueTable, "GstNo").ToString.Trim
            rTable.Cells(0, 0).Style.FontBold = True
            rTable.Cells(0, 0).Style.FontSize = 10
        End If

        ' [PageNo] and [PageCount] are tags that the preview engine fills in for each page when
        ' the document is laid out.
        rTable.Cells(0, 2).Text = "Page: [PageNo] of [PageCount]"
        rTable.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Right
        rTable.Cells(0, 2).Style.FontBold = True
        rTable.Cells(0, 2).Style.FontSize = 10

        rTable = Nothing
    End Sub

    ''' <summary>
    ''' Builds the receipt, exports it to PAYREC.PDF in the user data path, and opens the e-mail
    ''' form with that file and the customer's address. Answering No does nothing.
    ''' </summary>
    Private Sub btnEMail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEMail.Click
        '... email the payment receipt after buillding the PDF file
        If MsgBox("E-Mail Payment Receipt in PDF format?", vbYesNo, "E-Mail Payment Receipt") = vbYes Then
            btnPreview.Enabled = False
            BtnExit.Enabled = False
            btnPrint.Enabled = False
            btnEMail.Enabled = False
            Cursor.Current = Cursors.WaitCursor


            ' A status window is shown while the PDF is written and is disposed once the export
            ' returns.
            Dim Status As New frmStatus
            Status.Show("Creating PDF File.... Please wait.....")


            PrintReceipt()
            Cursor.Current = Cursors.WaitCursor
            ' The fixed file name means every e-mailed receipt is written to the same path.
            Pdoc.Export(SysFunc.ReturnUserDataPath.ToString & "PAYREC.PDF", True)
            Cursor.Current = Cursors.WaitCursor
            Status.Dispose()


            '... open EMAIL FORM HERE
            '... get the customer's email address in order to email the PDF file
            Dim strCustId As String = ""
            Dim strEMail As String = ""

            '... get this customer's EMAIL address
            If GetStrData(SysVar.TReceiptsTable, "Cust_Id").ToString.Trim.Length > 0 Then
                strCustId = GetStrData(SysVar.TReceiptsTable, "Cust_Id").ToString
                If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(strCustId.ToString), "CUSTOMER_CUSTID", False, False) Then
                    strEMail = GetStrData(SysVar.TCustomerTable, "EMail").ToString.Trim.ToLower
                End If
            End If

            '... EMAIL MUST BE FROM SYSTEM EMAIL
            Dim strMsg As String = "Payment Receipt Attached in PDF format"
            Dim strSubject As String = "Re: Payment Receipt Notification"

            ' The form receives the bare file name PAYREC.PDF, not the full path used by Export.
            Dim EM As New EMail(strEMail.ToString, strMsg.ToString, "PAYREC.PDF", strSubject.ToString)
            EM.ShowDialog()
            EM.Dispose()

            Me.Refresh()
            ' The buttons are re-enabled only inside this branch, which matches where they were
            ' disabled.
            Cursor.Current = Cursors.Default
            btnPreview.Enabled = True
            BtnExit.Enabled = True
            btnEMail.Enabled = True
            btnPrint.Enabled = True

            strMsg = Nothing
            strSubject = Nothing
            strEMail = Nothing
            strCustId = Nothing

        End If

    End Sub

End Class
