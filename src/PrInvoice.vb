''' <summary>
''' Builds printed invoices with the C1 preview engine, either for the single invoice passed in or
''' for every row of a supplied invoice view. The preview, print and e-mail buttons each clear Pdoc
''' and call PrHead. PrHead decides which copies (customer, office, accounting) to produce, and for
''' each copy it calls MakeHeader and MakeFooter to set the page header and footer, then MakeBody to
''' render the address block, line items and totals. The builders read fields from the shared SysVar
''' table cursors, so they need the invoice table already positioned on the current invoice;
''' FillSigNature and FillTotals re-find that invoice before they return. PrHead sets nInvoice,
''' lNotes and cWhich before each body is built, and these decide the page breaks, notes pages and
''' copy labels.
''' </summary>
Public Class PrInvoice

    ''' <summary>
    ''' Number of the invoice being rendered. The constructor sets it in single mode, and PrHead's
    ''' loop overwrites it for each row in "ALL" mode. Every Find on invoice, detail, note and
    ''' transaction tables keys on it.
    ''' </summary>
    Private nInvoice As Int64
    ''' <summary>
    ''' True when a note row exists for nInvoice. PrHead sets it, and it decides whether PrInvNotes
    ''' adds a notes page after each copy.
    ''' </summary>
    Private lNotes As Boolean
    ''' <summary>
    ''' Print mode from the constructor. PrHead and the button handlers act on the two values "ONE"
    ''' and "ALL"; with any other value PrHead renders nothing.
    ''' </summary>
    Private cStat As String
    ''' <summary>
    ''' Copy label ("CUSTOMER", "OFFICE" or "ACCOUNTING") passed to MakeFooter, so each page's
    ''' footer names the copy it belongs to.
    ''' </summary>
    Private cWhich As String
    ''' <summary>
    ''' View over the caller's INVOICE table. It is set only in "ALL" mode and walked row by row by
    ''' PrHead.
    ''' </summary>
    Private dvInv As DataView
    ''' <summary>
    ''' Running count of printed detail lines, used by FillPartsDetail to pad short invoices with
    ''' blank rows. Other builders reset it to 1.
    ''' </summary>
    Private nTotLine As Integer
    ''' <summary>
    ''' Logo bitmap, loaded once by MakeHeader and reused for every header until the form closes.
    ''' </summary>
    Private imgLogo As Image

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Stores the mode and invoice number. In "ALL" mode the data set must hold an "INVOICE" table
    ''' with an "INVOICE" column, because PrHead reads that column from each view row.
    ''' </summary>
    Friend Sub New(ByVal nInv As Int64, ByVal dsInv As DataSet, ByVal cSt As String)
        Me.New()
        cStat = cSt.ToString
        nInvoice = nInv
        ' Only "ALL" mode keeps the view; in single mode dvInv stays Nothing, which is why
        ' FormClosing checks it before disposing.
        If cSt.ToString = "ALL" Then
            dvInv = New DataView
            dvInv = dsInv.Tables("INVOICE").DefaultView
        End If
    End Sub
    ''' <summary>
    ''' Adds a page of free-text notes for nInvoice after a copy's body. It reads the note row that
    ''' PrHead's Find on TInvNoteTable left current, so it must run only when lNotes is True.
    ''' </summary>
    Private Sub PrInvNotes()
        '====================================================
        'Print Notes added to Invoice
        Dim cData As String = ""

        Dim t2 As New C1.C1Preview.RenderTable(Pdoc)
        ' Breaking before the table makes the notes start on a fresh page instead of following the
        ' totals.
        t2.BreakBefore = C1.C1Preview.BreakEnum.Page
        t2.Cells(0, 0).Text = " "
        t2.Cells(1, 0).Text = " "
        t2.Rows(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        t2.Rows(2).CellStyle.Padding.All = "1mm"
        t2.Rows(2).Style.Borders.Top = C1.C1Preview.LineDef.Default
        t2.Rows(2).Style.Borders.Bottom = C1.C1Preview.LineDef.Default
        t2.Cells(2, 0).Style.Borders.Left = C1.C1Preview.LineDef.Default
        t2.Cells(2, 0).Style.Borders.Right = C1.C1Preview.LineDef.Default
        ' Str leaves a leading blank for the sign of a positive number, so Trim removes it. For
        ' example, 1234 becomes " 1234" and then "1234".
        t2.Cells(2, 0).Text = "NOTES  -  INVOICE NUMBER: " & Str(nInvoice).ToString.Trim
        t2.Rows(2).Style.FontBold = True

        'other notes
        cData = DBFOpen.GetStrData(SysVar.TInvNoteTable, "Notes").ToString.Trim
        ' The notes text in row 3 is left-aligned in a smaller regular font so it stands apart
        ' from the bold, centered title row above it.
        t2.Cells(3, 0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
        t2.Cells(3, 0).Style.TextColor = Color.Blue
        t2.Cells(3, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        t2.Cells(3, 0).Text = cData.ToString.Trim
        cData = Nothing
        ' Rendering places the table into the document that StartDoc opened; calling it outside
        ' StartDoc/EndDoc would have no open document to go into.
        Pdoc.RenderBlock(t2)
        t2 = Nothing
    End Sub
    ''' <summary>
    ''' Forces a page break by rendering an empty table whose BreakBefore is set to Page. PrHead
    ''' calls it between copies and between invoices, after setting the next copy's header and
    ''' footer.
    ''' </summary>
    Private Sub InvPageBreak()
        '=========================================================
        'page break
        Dim t3 As New C1.C1Preview.RenderTable(Pdoc)
        t3.BreakBefore = C1.C1Preview.BreakEnum.Page
        Pdoc.RenderBlock(t3)
        t3 = Nothing
    End Sub
    ''' <summary>
    ''' Builds the whole document into Pdoc for the current mode. Page layout is set first, then
    ''' each requested copy is rendered as header/footer setup, an optional page break, the body,
    ''' and optional notes, all between one StartDoc and EndDoc. The callers export, preview or
    ''' print Pdoc afterwards.
    ''' </summary>
    Private Sub PrHead()
        '============================================
        Dim nInv As Int64 = 0
        nTotLine = 1

        ' Clearing first stops output from an earlier run from staying in the document when a
        ' button is pressed again.
        Pdoc.Clear()
        Pdoc.AllowNonReflowableDocs = True
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.BottomMargin = ".35in"
        Pdoc.Style.FontName = "Times New Roman"
        Pdoc.Style.TextColor = Color.Blue
        cWhich = ""
        ' These checks run in order, so the last checked box wins. For example, with accounting
        ' and customer both checked, cWhich ends as "CUSTOMER", which is also the first copy
        ' rendered below.
        If ChkAccounting.Checked Then
            cWhich = "ACCOUNTING"
        End If
        If ChkOffice.Checked Then
            cWhich = "OFFICE"
        End If
        If ChkCustomer.Checked Then
            cWhich = "CUSTOMER"
        End If
        lNotes = False
        Dim nPrinted As Int64

        ' In single mode the invoice table was already positioned by Find in the Load handler. If
        ' none of the three boxes is checked, StartDoc and EndDoc run with no body between them.
        If cStat = "ONE" Then
            'Print only the one invoice in parameter
            MakeHeader()
            MakeFooter(cWhich.ToString)
            ' MakeHeader and MakeFooter run before StartDoc so the document opens with a page
            ' header and footer already assigned.
            Pdoc.StartDoc()
            ' Positions the note table on this invoice's note. PrInvNotes reads the Notes field
            ' from that row.
            If SysVar.TInvNoteTable.Find("INVOICE:" & nInvoice, "INVNOTE_INVOICE", False, False) = True Then
                lNotes = True
            End If

            '=========================================================================
            nPrinted = 0 '0 no pages printed    1=there is a previous page
            If ChkCustomer.Checked Then
                'Customer Copy
                cWhich = "CUSTOMER"
                ' Header and footer are rebuilt for each copy so the footer carries that copy's
                ' label.
                MakeHeader()
                MakeFooter(cWhich.ToString)
                MakeBody()
                If lNotes = True Then
                    PrInvNotes()
                End If
                nPrinted = 1
            End If
            If ChkOffice.Checked Then
                'office copy
                cWhich = "OFFICE"
                MakeHeader()
                MakeFooter(cWhich.ToString)
                ' The break comes after the new header and footer are assigned, so the page it
                ' starts shows this copy's label. The first copy rendered skips the break because
                ' StartDoc already began a page.
                If nPrinted > 0 Then
                    InvPageBreak()
                End If
                MakeBody()
                If lNotes = True Then
                    PrInvNotes()
                End If
                nPrinted = 2
            End If
            ' The copy order is always customer, office, then accounting, whichever boxes are
            ' checked.
            If ChkAccounting.Checked Then
                'accounting copy
                cWhich = "ACCOUNTING"
                MakeHeader()
                MakeFooter(cWhich.ToString)
                If nPrinted > 0 Then
                    InvPageBreak()
                End If
                MakeBody()
                If lNotes = True Then
                    PrInvNotes()
                End If
                nPrinted = 3
            End If

            '=======================================================================
            Pdoc.EndDoc()
        End If 'End 1-at-a-time

        ' Renders every invoice in dvInv into one document, one set of copies per invoice, with
        ' StartDoc called at the first invoice found and EndDoc once at the end.
        If cStat = "ALL" Then
            'Print all invoices
            Dim nX As Int64 = 0
            Dim lFirst As Boolean = True
            nInv = 0
            nPrinted = 0 '0 no pages printed    1=there is a previous page
            ' nInvoice is overwritten for each row, so the builders called below work on that
            ' row's invoice. Rows whose invoice is not found in TInvoiceTable are skipped without
            ' output.
            For nX = 0 To dvInv.Count - 1
                nInvoice = dvInv(nX)("INVOICE")
                lNotes = False
                ' The Find also positions the invoice table for MakeHeader, MakeBody and the fill
                ' functions. cWhich then defaults to the first checked copy type, falling back to
                ' "ACCOUNTING" when neither customer nor office is checked.
                If SysVar.TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False) = True Then
                    'Start Making Invoice
                    If ChkCustomer.Checked Then
                        cWhich = "CUSTOMER"
                    Else
                        If ChkOffice.Checked Then
                            cWhich = "OFFICE"
                        Else
                            cWhich = "ACCOUNTING"
                        End If
                    End If
                    ' This separates invoices. It applies from the second found invoice on, and
                    ' only when the previous invoice rendered at least one copy. nPrinted still
                    ' holds the last copy value from that invoice.
                    If nPrinted > 0 And lFirst = False Then
                        'print the header and call the page break
                        MakeHeader()
                        MakeFooter(cWhich.ToString)
                        InvPageBreak()
                    End If

                    ' StartDoc runs only once, at the first invoice found, so every invoice ends
                    ' up in the same document.
                    If lFirst = True Then
                        lFirst = False
                        MakeHeader()
                        MakeFooter(cWhich.ToString)
                        Pdoc.StartDoc()
                    End If

                    If SysVar.TInvNoteTable.Find("INVOICE:" & nInvoice, "INVNOTE_INVOICE", False, False) = True Then
                        lNotes = True
                    End If

                    '=======================================================================
                    nInv = nInv + 1
                    ' Reset for each invoice so the first copy of this invoice does not add a
                    ' second break after the one made above.
                    nPrinted = 0
                    If ChkCustomer.Checked Then
                        'Customer Copy
                        cWhich = "CUSTOMER"
                        MakeHeader()
                        MakeFooter(cWhich.ToString)
                        ' For the customer copy this is always false, since nPrinted was just set
                        ' to 0; it keeps the three copy blocks alike.
                        If nPrinted > 0 Then
                            InvPageBreak()
                        End If
                        MakeBody()
                        If lNotes = True Then
                            PrInvNotes()
                        End If
                        nPrinted = 1
                    End If
                    If ChkOffice.Checked Then
                        'office copy
                        cWhich = "OFFICE"
                        MakeHeader()
                        MakeFooter(cWhich.ToString)
                        If nPrinted > 0 Then
                            InvPageBreak()
                        End If
                        MakeBody()
                        If lNotes = True Then
                            PrInvNotes()
                        End If
                        nPrinted = 2
                    End If
                    If ChkAccounting.Checked Then
                        'accounting copy
                        cWhich = "ACCOUNTING"
                        MakeHeader()
                        MakeFooter(cWhich.ToString)
                        If nPrinted > 0 Then
                            InvPageBreak()
                        End If
                        MakeBody()
                        If lNotes = True Then
                            PrInvNotes()
                        End If
                        nPrinted = 3
                    End If
                    '=======================================================================

                End If
            Next nX
            ' EndDoc is called only if StartDoc was, that is, when at least one invoice in the
            ' view was found.
            If lFirst = False Then
                Pdoc.EndDoc()
            End If
            lFirst = False
            nX = 0

        End If
        nInv = 0
        nPrinted = 0
    End Sub
    ''' <summary>
    ''' Releases the view, the print document and the cached logo when the form closes, and resets
    ''' the form-level state.
    ''' </summary>
    Private Sub PrInvoice_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If dvInv IsNot Nothing Then
            dvInv.Dispose()
        End If
        Pdoc.Dispose()
        If imgLogo IsNot Nothing Then
            imgLogo.Dispose()
            imgLogo = Nothing
        End If
        nInvoice = 0
        lNotes = Nothing
        cStat = Nothing
        cWhich = Nothing
        nTotLine = 0
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Enter is marked handled and replaced by a Tab keystroke, so pressing Enter moves focus to
    ''' the next control.
    ''' </summary>
    Private Sub PrInvoice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Sets tooltips, positions the invoice table for the chosen mode and loads the copy defaults
    ''' from the system values row.
    ''' </summary>
    Private Sub PrInvoice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cData As String = ""

        cData = SysFunc.ReturnUserDataPath().ToString
        SysVar.TSysValueTable.First()
        Call SysFunc.LoadSysLogoFile()
        ToolTip.SetToolTip(Me.ChkCustomer, "Print Customer Copy")
        ToolTip.SetToolTip(Me.ChkAccounting, "Print Invoice copy for Accounting.")
        ToolTip.SetToolTip(Me.ChkOffice, "Print Copy of Invoice for Office use")
        ToolTip.SetToolTip(Me.ChkOutstanding, "Print Outstanding Balance of all Invoices for Customer")
        ToolTip.SetToolTip(Me.btnPrint, "Print Invoice directly to Printer")
        ToolTip.SetToolTip(Me.btnEMail, "E-Mail Invoice in PDF Format")
        ToolTip.SetToolTip(Me.btnPreview, "Preview Invoice")
        ToolTip.SetToolTip(Me.BtnExit, "Close and Exit Print Invoice Screen")

        ' The e-mail button is shown only in single mode. The button handlers likewise toggle it
        ' only when cStat is "ONE".
        If cStat = "ONE" Then
            Me.Text = "Print Invoice"
            Me.btnEMail.Visible = True
            SysVar.TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False)
        Else
            'all
            SysVar.TInvoiceTable.First()
        End If
        ' ChkCustomer is not reset here, so it keeps its design-time state. The other three boxes
        ' are cleared and then set from system defaults.
        Me.ChkAccounting.Checked = False
        Me.ChkOffice.Checked = False
        Me.ChkOutstanding.Checked = False
        'Pull the defaults
        SysVar.TSysValueTable.First()
        ' ArCopy, OffCopy and ChkBalance in the system values row turn on the accounting copy, the
        ' office copy and the outstanding-balance line by default.
        If DBFOpen.GetBooleanData(SysVar.TSysValueTable, "ArCopy") = True Then
            Me.ChkAccounting.Checked = True
        End If
        If DBFOpen.GetBooleanData(SysVar.TSysValueTable, "OffCopy") = True Then
            Me.ChkOffice.Checked = True
        End If
        If DBFOpen.GetBooleanData(SysVar.TSysValueTable, "ChkBalance") = True Then
            Me.ChkOutstanding.Checked = True
        End If

        Cursor.Current = Cursors.Default


    End Sub
    ''' <summary>
    ''' Enables or disables the four action buttons together, so a second click cannot start another
    ''' run while a document is being built or shown.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        'Set/Unset buttons during printing
        Me.btnEMail.Enabled = lSet
        Me.btnPrint.Enabled = lSet
        Me.btnPreview.Enabled = lSet
        Me.BtnExit.Enabled = lSet
    End Sub
    ''' <summary>
    ''' Setting DialogResult closes the form when it was shown with ShowDialog, and the FormClosing
    ''' handler then releases resources.
    ''' </summary>
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Builds the document and shows it in a modal preview form. Buttons stay disabled until the
    ''' preview closes.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Cursor.Current = Cursors.WaitCursor
        BtnSet(False)
        Pdoc.Clear()
        Call PrHead()
        ' The third argument is False here and True in btnPrint_Click; that is the only difference
        ' between the two ways this class opens PreviewNew.
        Dim pForm As PreviewNew = New PreviewNew(Pdoc, "Print Invoice", False)
        pForm.ShowDialog(Me)
        pForm.Dispose()
        ' The document is cleared again after viewing, so it does not keep the rendered pages
        ' between runs.
        Pdoc.Clear()
        GC.Collect()
        BtnSet(True)
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds the document and hands it to PreviewNew with True as the third argument, disabling
    ''' the buttons while this runs.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Pdoc.Clear()
        btnPreview.Enabled = False
        BtnExit.Enabled = False
        btnPrint.Enabled = False
        ' The e-mail button is touched only in single mode, matching the Load handler, which makes
        ' it visible only in that mode.
        If cStat = "ONE" Then
            btnEMail.Enabled = False
        End If
        Cursor.Current = Cursors.WaitCursor
        Call PrHead()
        ' Show is non-modal, unlike the preview path, so this method continues past the form
        ' without waiting for it.
        Dim pForm As PreviewNew = New PreviewNew(Pdoc, "Print Invoice", True)
        pForm.Show(Me)
        pForm.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPreview.Enabled = True
        BtnExit.Enabled = True
        btnPrint.Enabled = True
        If cStat = "ONE" Then
            btnEMail.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' After a yes/no prompt, renders the invoice, exports it as INVOICE.PDF in the user data path,
    ''' then opens the EMail form addressed to the customer's e-mail address. The export overwrites
    ''' the file each time.
    ''' </summary>
    Private Sub btnEMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEMail.Click
        'print the file as a pdf to the user data path.
        '===============================================================

        If MsgBox("E-Mail Invoice in PDF format?", MsgBoxStyle.YesNo, "E-Mail Invoice") = MsgBoxResult.Yes Then
            btnPreview.Enabled = False
            BtnExit.Enabled = False
            btnPrint.Enabled = False
            btnEMail.Enabled = False
            Pdoc.Clear()
            Cursor.Current = Cursors.WaitCursor
            Dim fForm As frmStatus = New frmStatus()
            fForm.Show("Creating PDF File.... Please wait.....")
            Call PrHead()
            Cursor.Current = Cursors.WaitCursor
            ' PrHead must finish first, because Export writes the document as it stands in Pdoc.
            Pdoc.Export(SysFunc.ReturnUserDataPath().ToString & "INVOICE.PDF", True)
            Cursor.Current = Cursors.WaitCursor
            fForm.Dispose()

            Dim cId As String = ""
            'get EMail address to send the file to....
            Dim cEto As String = ""
            ' The recipient stays blank when the invoice has no Cust_Id or the customer is not
            ' found, leaving the user to type an address in the EMail form.
            If DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString.Trim.Length > 0 Then
                cId = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString
                If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(cId.ToString), "CUSTOMER_CUSTID", False, False) Then
                    cEto = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail").ToString.Trim.ToLower
                End If
            End If
            Dim cCc As String = "INVOICE Attached in PDF format"
            ' Trim removes the leading sign blank that Str puts in front of a positive number.
            Dim cSbj As String = "Re: Invoice Number: " & Str(nInvoice).ToString.Trim
            ' The EMail form gets the recipient, the message line, the attachment file name and
            ' the subject, and is shown modally before the buttons are re-enabled.
            Dim eForm As EMail = New EMail(cEto.ToString, cCc.ToString, "INVOICE.PDF", cSbj.ToString)
            eForm.ShowDialog()
            eForm.Dispose()
            Me.Refresh()

            Cursor.Current = Cursors.Default
            btnPreview.Enabled = True
            BtnExit.Enabled = True
            btnEMail.Enabled = True
            btnPrint.Enabled = True
            cEto = Nothing
            cId = Nothing
            cCc = Nothing
            cSbj = Nothing
            GC.Collect()
        End If
    End Sub


    ''' <summary>
    ''' Renders one copy's body in three blocks: a two-column bill-to/ship-to table, the line-item
    ''' table, and a signature/totals table. It reads whichever invoice TInvoiceTable is positioned
    ''' on.
    ''' </summary>
    Private Sub MakeBody()
        nTotLine = 1
        '=================================
        'make the body here
        '=================================
        'header for body of invoice
        Dim t As New C1.C1Preview.RenderTable(Pdoc)
        ' Page numbering restarts at 1 where each copy's body begins, so the footer's page number
        ' counts within the copy.
        t.PageNumberingChange = New C1.C1Preview.PageNumberingChange(C1.C1Preview.PageNumberingChangeModeEnum.SetValue, 1)
        t.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        t.Rows(0).CellStyle.Padding.All = "1mm"
        'Set Cust/Ship to titles to repeat at top of page when text goes past one page
        t.RowGroups(0, 2).Header = C1.C1Preview.TableHeaderEnum.Page
        t.RowGroups(0, 2).PageHeader = True
        t.Rows(0).Style.Borders.Top = C1.C1Preview.LineDef.Default
        t.Rows(0).Style.Borders.Bottom = C1.C1Preview.LineDef.Default
        t.Rows(0).Style.Borders.Right = C1.C1Preview.LineDef.Default
        t.Rows(0).Style.Borders.Left = C1.C1Preview.LineDef.Default
        t.Cells(0, 1).Style.Borders.Left = C1.C1Preview.LineDef.Default
        t.Rows(0).Style.BackColor = Color.LightGray
        t.Cells(0, 0).Text = "BILL TO INFORMATION"
        t.Cells(0, 1).Text = "SHIP TO / JOB LOCATION  INFORMATION"
        t.Rows(0).Style.FontBold = True

        'Bill To/ Ship to cells
        Dim tC1 As New C1.C1Preview.RenderTable(Pdoc)
        ' Each nested table is built and filled separately, then placed in row 1 of the outer
        ' table so the two address blocks sit side by side.
        tC1 = FillCustInfo(tC1)
        Dim tC2 As New C1.C1Preview.RenderTable(Pdoc)
        tC2 = FillShipToInfo(tC2)

        'assign to main table
        t.Cells(1, 0).RenderObject = tC1
        t.Cells(1, 1).RenderObject = tC2

        'Get the parts detail from table
        Dim pDetail As New C1.C1Preview.RenderTable(Pdoc)
        ' FillPartsDetail also pads short invoices with blank rows, so the totals block sits lower
        ' on the page.
        pDetail = FillPartsDetail(pDetail)


        pDetail.Style.GridLines.All = C1.C1Preview.LineDef.Default
        pDetail.Style.GridLines.Horz = C1.C1Preview.LineDef.Default
        pDetail.Style.GridLines.Vert = C1.C1Preview.LineDef.Default

        'Totals Table
        Dim sigT As New C1.C1Preview.RenderTable(Pdoc)
        ' The spacing separates the totals block from the line-item grid above it.
        sigT.Style.Spacing.Top = "3mm"
        Dim rSign As New C1.C1Preview.RenderTable(Pdoc)
        ' FillSigNature runs before FillTotals. Both re-find the current invoice before returning,
        ' so the invoice table is positioned correctly for whatever reads it next.
        rSign = FillSigNature(rSign)

        Dim rTot As New C1.C1Preview.RenderTable(Pdoc)
        rTot.Style.GridLines.All = C1.C1Preview.LineDef.Default
        rTot = FillTotals(rTot)

        sigT.Cells(0, 0).RenderObject = rSign
        sigT.Cells(0, 1).RenderObject = rTot

        ' Auto sizing lets the totals column shrink to its content, leaving the remaining width to
        ' the signature paragraph.
        sigT.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        rTot.Width = C1.C1Preview.Unit.Auto
        rTot.ColumnSizingMode = C1.C1Preview.TableSizingModeEnum.Auto


        ' The render order sets the page order: addresses, then line items, then signature and
        ' totals.
        Pdoc.RenderBlock(t)
        Pdoc.RenderBlock(pDetail)
        Pdoc.RenderBlock(sigT)

        t = Nothing
        sigT = Nothing
        pDetail = Nothing
        tC2 = Nothing
        tC1 = Nothing
    End Sub

    ''' <summary>
    ''' Builds the left cell of the totals block as one paragraph: signature line, tax notice, terms
    ''' with any overdue interest, an "Invoiced by" line, the form's note text, and optionally the
    ''' customer's outstanding balance.
    ''' </summary>
    Private Function FillSigNature(ByVal rSig As C1.C1Preview.RenderTable) As C1.C1Preview.RenderTable
        Dim rParA As New C1.C1Preview.RenderParagraph(Pdoc)
        Dim cs As C1.C1Preview.Style
        cs = rParA.Style.Children.Add()
        cs.FontBold = True
        rParA.Content.AddText("Customer Signature: _________________________________________" & vbCrLf, cs)
        ' The tax notice appears only when the configured tax label is GST or HST. The invoice
        ' date picks the tax text, with today's date used when the invoice has no date.
        If SysVar.iGstText.ToString.Trim.ToUpper = "GST" Or SysVar.iGstText.ToString.Trim.ToUpper = "HST" Then
            If SysVar.TInvoiceTable.Get("InvDate").IsNull = False Then
                rParA.Content.AddText("All items subject to " & SysFunc.GetTaxText("GST", CDate(SysVar.TInvoiceTable.Get("InvDate").Value)).ToString.Trim & vbCrLf, cs)
            Else
                rParA.Content.AddText("All items subject to " & SysFunc.GetTaxText("GST", Now.Date).ToString.Trim & vbCrLf, cs)
            End If
        End If
        ' Interest above zero appends the overdue amount to the terms line. These two lines are
        ' added without the bold style cs.
        If DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Interest") > 0.0 Then
            rParA.Content.AddText(DBFOpen.GetStrData(SysVar.TSysValueTable, "Terms").ToString.Trim & "         Overdue Charges Included: " & Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Interest"), "$###,###,##0.00") & vbCrLf & vbCrLf)
        Else
            rParA.Content.AddText(DBFOpen.GetStrData(SysVar.TSysValueTable, "Terms").ToString.Trim & vbCrLf & vbCrLf)
        End If
        rParA.Content.AddText("Invoiced by: ________________________________" & vbCrLf & vbCrLf, cs)
        ' The text box lets the user add a line to this printout only; the same text appears on
        ' every copy and every invoice in "ALL" mode.
        If txtNotes.Text.ToString.Trim.Length > 0 Then
            rParA.Content.AddText(txtNotes.Text.ToString.Trim & vbCrLf, cs)
        End If

        'Mod July12/12 override for chk Outstanding
        If ChkOutstanding.Checked = True And DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString.Trim.Length > 0 Then
            ' The outstanding balance is printed only when the box is checked, the invoice has a
            ' customer, and its status is "CLOSED".
            If DBFOpen.GetStrData(SysVar.TInvoiceTable, "InvStat").ToString.Trim = "CLOSED" Then
                rParA.Content.AddText("Total outstanding - including this Invoice: " & Format(SysFunc.GetCustomerBalance(DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString), "$###,###,##0.00") & vbCrLf, cs)
            End If
        End If

        ' Re-positions the invoice table on nInvoice after the lookups above, so FillTotals,
        ' called next, reads this invoice.
        SysVar.TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False)

        rSig.Cells(0, 0).RenderObject = rParA
        rSig.Cells(0, 0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        ' Line spacing 150 spreads the signature lines out so there is room to sign by hand.
        rSig.Cells(0, 0).Style.LineSpacing = 150
        rParA = Nothing
        cs = Nothing
        Return rSig
    End Function

    ''' <summary>
    ''' Estimates wrapped lines from trimmed text length, at about 48 characters per line, capped at
    ''' 8. For example, 100 characters gives 3, 48 gives 1, and 49 gives 2.
    ''' </summary>
    Private Function ReturnLinesToAdd(ByVal cData As String) As Integer
        'takes the text length and tells how many lines it goes to 
        'to determine the page break and add correct lines.
        Dim nLen As Integer = 0
        Dim nRet As Integer = 1 'returns atlst 1 line

        nLen = cData.ToString.Trim.Length
        ' The thresholds are checked from the largest down, so the first match is the highest
        ' bucket the length reaches and jumps to the return.
        If nLen >= 336 Then
            nRet = 8
            GoTo retLine
        End If
        If nLen >= 288 Then
            nRet = 7
            GoTo retLine
        End If
        If nLen >= 240 Then
            nRet = 6
            GoTo retLine
        End If
        If nLen >= 192 Then
            nRet = 5
            GoTo retLine
        End If
        If nLen >= 144 Then
            nRet = 4
            GoTo retLine
        End If
        If nLen >= 96 Then
            nRet = 3
            GoTo retLine
        End If
        ' This bucket uses > where the others use >=, so exactly 48 characters still counts as one
        ' line.
        If nLen > 48 Then
            nRet = 2
            GoTo retLine
        End If
retLine:
        nLen = 0
        Return nRet
    End Function

    ''' <summary>
    ''' Fills the line-item table from TInvDetTable for nInvoice. Row 0 is the repeating column
    ''' header, and each detail row follows from row 1. Printed lines are counted in nTotLine so
    ''' short invoices can be padded with blank rows.
    ''' </summary>
    Private Function FillPartsDetail(ByVal rDetail As C1.C1Preview.RenderTable) As C1.C1Preview.RenderTable
        rDetail.CellStyle.Padding.All = "1mm"
        rDetail.Style.FontSize = 9

        ' Formatting to repeat at top of page
        rDetail.RowGroups(0, 1).PageHeader = True

        ' Row 0 is a repeated page header, so its styling appears at the top of every page the
        ' table spans.
        rDetail.Rows(0).Style.TextColor = Color.Black
        rDetail.Rows(0).Style.BackColor = Color.LightGray

        rDetail.Cells(0, 0).Text = "DATE"
        rDetail.Cells(0, 1).Text = "TYPE"
        rDetail.Cells(0, 2).Text = "DESCRIPTION"
        rDetail.Cells(0, 3).Text = "QTY/HRS"
        rDetail.Cells(0, 4).Text = "EACH"
        rDetail.Cells(0, 5).Text = "AMOUNT"

        ' The description column is the widest, and its measured text width below decides how many
        ' lines a row is counted as.
        rDetail.Cols(0).Width = 1.0
        rDetail.Cols(1).Width = 1.6
        rDetail.Cols(2).Width = 3.1
        rDetail.Cols(3).Width = 0.9
        rDetail.Cols(4).Width = 0.9
        rDetail.Cols(5).Width = 1.0

        rDetail.Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rDetail.Cols(4).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rDetail.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        rDetail.Rows(0).Style.FontBold = True
        rDetail.Cols(1).Style.WordWrap = True
        rDetail.Cols(5).Style.WordWrap = True

        ' The count starts at 1 for the header row. i is the next table row to fill.
        nTotLine = 1
        Dim i As Integer = 1
        Dim nExtra As Integer = 0
        Dim cFont As Font
        cFont = New Font("Times New Roman", 9)

        'create and Fill the Labor/Sundry detail table
        SysVar.TInvDetTable.ActiveIndex = "INVDET_INVDATE"

        ' The loop below relies on this Find and the INVDET_INVDATE index putting all detail rows
        ' of one invoice together, so it can stop at the first row with a different invoice
        ' number.
        SysVar.TInvDetTable.Find("INVOICE:" & nInvoice, "INVDET_INVDATE", True, False)

        Dim tSize As System.Drawing.Size
        ' The loop stops at the first row belonging to another invoice, or at the end of the
        ' table. With no matching rows only the header row is filled.
        Do While DBFOpen.GetInt64Data(SysVar.TInvDetTable, "Invoice") = nInvoice And Not SysVar.TInvDetTable.EndOfTable
            'fill line
            If SysVar.TInvDetTable.Get("WorkDate").IsNull = False Then
                rDetail.Cells(i, 0).Text = Format(SysVar.TInvDetTable.Get("WorkDate").Value, "MMM dd,yyyy")
            End If
            rDetail.Cells(i, 1).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "DETType").ToString.Trim
            rDetail.Cells(i, 2).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "Descript").ToString.Trim
            rDetail.Cells(i, 3).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Qty"), "###,##0.00")
            rDetail.Cells(i, 4).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Each"), "$###,###,##0.00")
            rDetail.Cells(i, 5).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Price"), "$###,###,##0.00")

            ' The description's pixel width in 9-point Times New Roman approximates how many lines
            ' the row wraps to.
            tSize = TextRenderer.MeasureText(rDetail.Cells(i, 2).Text.ToString.Trim, cFont)

            ' Widths of 260 pixels or more add the width divided by 260, rounded to an Integer, on
            ' the assumption of one line per 260 pixels. For example, 600 pixels adds 2 and 800
            ' adds 3; narrower text adds 1.
            If tSize.Width >= 260 Then
                nExtra = (tSize.Width / 260)
                nTotLine = nTotLine + nExtra
            Else
                'just one line
                nTotLine += 1
            End If


            i += 1
            SysVar.TInvDetTable.Next()
        Loop
        'fill in last line before break
        nExtra = 0
        ' Short invoices get blank rows so the grid fills more of the page: 15 minus nTotLine rows
        ' are added. For example, 3 items give nTotLine 4, and the loop adds 11 blank rows (nExtra
        ' 4 through 14).
        If nTotLine < 14 Then
            'may have to add more lines to fill page before add footer
            nExtra = nTotLine
            Do While nExtra <= 14
                rDetail.Cells(i, 1).Text = " "
                i = i + 1
                nExtra += 1
            Loop
        End If

        ' The counters are reset so the next body starts clean; nTotLine is read again only by
        ' this function after being set to 1.
        nTotLine = 0
        nExtra = 0
        i = 0
        cFont = Nothing
        tSize = Nothing
        Return rDetail
    End Function

    ''' <summary>
    ''' Builds the bill-to cell: a blank spacer row, five address lines, a bottom-aligned phone and
    ''' attention row, and a trailing blank row.
    ''' </summary>
    Private Function FillCustInfo(ByVal rCust As C1.C1Preview.RenderTable) As C1.C1Preview.RenderTable
        ' The array holds indexes 0 through 6. Slots 1 through 6 are filled in order, skipping
        ' empty optional lines, but only slots 1 through 5 are printed.
        Dim mAddr(6) As String 'name, addr1,addr2,city
        Dim cPhone As String = ""
        Dim cAtt As String = ""
        Dim cId As String = ""
        Dim nX As Integer = 1
        Dim cCity As String = ""

        For nX = 1 To 6 'clear it
            mAddr(nX) = ""
        Next nX

        ' Without a Cust_Id the bill-to fields stored on the invoice are used; otherwise the
        ' customer record is read. If that lookup fails, the address is blank and only "Attn: "
        ' prints.
        If DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString.Trim.Length = 0 Then
            're-pullbill to info from invoice
            nX = 1
            mAddr(nX) = DBFOpen.GetStrData(SysVar.TInvoiceTable, "BName").ToString.Trim
            nX = nX + 1
            mAddr(nX) = DBFOpen.GetStrData(SysVar.TInvoiceTable, "BAddr1").ToString.Trim
            nX = nX + 1
            If DBFOpen.GetStrData(SysVar.TInvoiceTable, "BAddr2").ToString.Trim.Length > 0 Then
                mAddr(nX) = DBFOpen.GetStrData(SysVar.TInvoiceTable, "BAddr2").ToString.Trim
                nX = nX + 1
            End If
            cCity = SysFunc.CityProv(DBFOpen.GetStrData(SysVar.TInvoiceTable, "BCity").ToString, DBFOpen.GetStrData(SysVar.TInvoiceTable, "BProvince").ToString, DBFOpen.GetStrData(SysVar.TInvoiceTable, "BPostalCode").ToString)
            ' A city line of one character or less is treated as empty and not given a slot.
            If cCity.ToString.Trim.Length > 1 Then
                mAddr(nX) = cCity.ToString
                nX = nX + 1
            End If
            cAtt = DBFOpen.GetStrData(SysVar.TInvoiceTable, "BAtten").ToString
        Else
            cId = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString
            ' PrepareStr is applied to the id before it becomes part of the Find key, the same as
            ' in the e-mail handler's customer lookup.
            If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(cId.ToString), "CUSTOMER_CUSTID", False, False) Then
                nX = 1
                mAddr(nX) = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
                nX = nX + 1
                If DBFOpen.GetStrData(SysVar.TCustomerTable, "Comp2").ToString.Trim.Length > 0 Then
                    mAddr(nX) = DBFOpen.GetStrData(SysVar.TCustomerTable, "Comp2").ToString.Trim
                    nX = nX + 1
                End If
                mAddr(nX) = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr1").ToString.Trim
                nX = nX + 1
                If DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr2").ToString.Trim.Length > 0 Then
                    mAddr(nX) = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr2").ToString.Trim
                    nX = nX + 1
                End If
                cCity = SysFunc.CityProv(DBFOpen.GetStrData(SysVar.TCustomerTable, "City").ToString, DBFOpen.GetStrData(SysVar.TCustomerTable, "Province").ToString, DBFOpen.GetStrData(SysVar.TCustomerTable, "PostalCode").ToString)
                If cCity.ToString.Trim.Length > 1 Then
                    mAddr(nX) = cCity.ToString
                    nX = nX + 1
                End If
                cPhone = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone").ToString)
                cAtt = DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim
            End If

        End If

        ' Empty slots still add a line break, so the address always takes five lines and the two
        ' side-by-side blocks line up.
        rCust.Cells(0, 0).Text = " "
        '1-6 address line items
        rCust.Cells(1, 0).Text = mAddr(1).ToString & vbCrLf & mAddr(2).ToString & vbCrLf & mAddr(3).ToString & vbCrLf & mAddr(4).ToString & vbCrLf & mAddr(5).ToString & vbCrLf

        cCity = ""
        If cPhone.ToString.Trim.Length > 0 Then
            cCity = "Telephone: " & cPhone.ToString.Trim & vbCrLf
        End If

        ' "Attn: " is always printed, even with no contact. The phone line appears above it only
        ' when the customer has a phone number.
        cCity = cCity.ToString & "Attn: " & cAtt.ToString.Trim & vbCrLf
        rCust.Cells(2, 0).Text = cCity.ToString
        rCust.Cells(2, 0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Bottom

        rCust.Cells(3, 0).Text = " "
        'customer info bold
        rCust.Style.FontBold = True

        mAddr = Nothing
        cPhone = Nothing
        cAtt = Nothing
        nX = 0
        cCity = Nothing
        cId = Nothing
        Return rCust
    End Function

    ''' <summary>
    ''' Builds the ship-to cell from the invoice's ship-to fields, with the same layout as
    ''' FillCustInfo but no phone line.
    ''' </summary>
    Private Function FillShipToInfo(ByVal vInfo As C1.C1Preview.RenderTable) As C1.C1Preview.RenderTable
        Dim mAddr(6) As String 'name, addr1,addr2,city
        Dim cAtt As String = ""
        Dim nX As Integer = 1
        Dim cCity As String = ""

        For nX = 1 To 6 'clear it
            mAddr(nX) = ""
        Next nX

        nX = 1
        ' Lines fill consecutive slots, so a missing second address line moves the city line up
        ' instead of leaving a gap.
        mAddr(nX) = DBFOpen.GetStrData(SysVar.TInvoiceTable, "SName").ToString.Trim
        nX = nX + 1
        mAddr(nX) = DBFOpen.GetStrData(SysVar.TInvoiceTable, "SAddr1").ToString.Trim
        nX = nX + 1
        If DBFOpen.GetStrData(SysVar.TInvoiceTable, "SAddr2").ToString.Trim.Length > 0 Then
            mAddr(nX) = DBFOpen.GetStrData(SysVar.TInvoiceTable, "SAddr2").ToString.Trim
            nX = nX + 1
        End If
        cCity = SysFunc.CityProv(DBFOpen.GetStrData(SysVar.TInvoiceTable, "SCity").ToString, DBFOpen.GetStrData(SysVar.TInvoiceTable, "SProvince").ToString, DBFOpen.GetStrData(SysVar.TInvoiceTable, "SPostalCode").ToString)
        If cCity.ToString.Trim.Length > 1 Then
            mAddr(nX) = cCity.ToString
            nX = nX + 1
        End If
        cAtt = DBFOpen.GetStrData(SysVar.TInvoiceTable, "SAtten").ToString


        ' Trailing spaces are measured, so the space-only spacer rows keep their height.
        vInfo.Style.MeasureTrailingSpaces = True
        vInfo.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        vInfo.Cols(0).Style.FontBold = True

        vInfo.Cells(0, 0).Text = " "
        '1-6 address line items
        vInfo.Cells(1, 0).Text = mAddr(1).ToString & vbCrLf & mAddr(2).ToString & vbCrLf & mAddr(3).ToString & vbCrLf & mAddr(4).ToString & vbCrLf & mAddr(5).ToString & vbCrLf
        cCity = "Attn: " & cAtt.ToString.Trim & vbCrLf
        vInfo.Cells(2, 0).Text = cCity.ToString
        vInfo.Cells(2, 0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Bottom

        vInfo.Cells(3, 0).Text = " "
        'customer info bold
        vInfo.Style.FontBold = True

        mAddr = Nothing
        cAtt = Nothing
        nX = 0
        cCity = Nothing
        Return vInfo
    End Function

    ''' <summary>
    ''' Builds the right-hand totals column. Each row label and amount goes in at index nx, which
    ''' advances only when a row is written, so optional tax rows leave no gaps.
    ''' </summary>
    Private Function FillTotals(ByVal rTot As C1.C1Preview.RenderTable) As C1.C1Preview.RenderTable
        rTot.Style.FontBold = True
        rTot.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rTot.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rTot.CellStyle.Padding.All = "1mm"
        rTot.Cols(0).CellStyle.Padding.Left = "15mm"
        rTot.Cols(0).CellStyle.Padding.Right = "5mm"
        rTot.Cols(1).CellStyle.Padding.Left = "15mm"
        Dim nx As Integer = 0

        rTot.Cells(0, 0).Text = "Sub-Total: "
        rTot.Cells(0, 1).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "SubTot"), "$###,###,##0.00")
        nx = 1
        rTot.Cells(1, 0).Text = "Discount: "
        ' The parentheses in the format string are literal, so a discount of 25 prints as
        ' ($25.00), showing it as a deduction.
        rTot.Cells(1, 1).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Discount"), "($###,###,##0.00)")
        nx = nx + 1
        rTot.Cells(nx, 0).Text = "Total: "
        rTot.Cells(nx, 1).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "InvTotal"), "$###,###,##0.00")
        nx = nx + 1
        ' For HST the label comes from GetTaxText for the invoice date (or today if there is
        ' none); any other setting prints the configured label in upper case.
        If SysVar.iGstText.ToString.Trim.ToUpper = "HST" Then
            If SysVar.TInvoiceTable.Get("InvDate").IsNull = False Then
                rTot.Cells(nx, 0).Text = SysFunc.GetTaxText("GST", CDate(SysVar.TInvoiceTable.Get("InvDate").Value)).ToString.Trim & ": "
            Else
                rTot.Cells(nx, 0).Text = SysFunc.GetTaxText("GST", Now.Date).ToString.Trim & ": "
            End If
        Else
            rTot.Cells(nx, 0).Text = SysVar.iGstText.ToString.Trim.ToUpper & ": "
        End If
        rTot.Cells(nx, 1).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Gst"), "$###,###,##0.00")
        nx = nx + 1
        ' PST and OtherTax1 rows appear only when non-zero, or above zero for OtherTax1.
        If DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Pst") <> 0 Then
            rTot.Cells(nx, 0).Text = SysVar.iPstText.ToString.Trim & ": "
            rTot.Cells(nx, 1).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Pst"), "$###,###,##0.00")
            nx = nx + 1
        End If
        If DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax1") > 0.0 Then
            rTot.Cells(nx, 0).Text = SysVar.iOtherTax1Text.ToString.Trim & ": "
            rTot.Cells(nx, 1).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax1"), "$###,###,##0.00")
            nx = nx + 1
        End If
        ' Shipping/handling always prints, even when it is zero.
        rTot.Cells(nx, 0).Text = "SHIPPING / HANDLING: "
        rTot.Cells(nx, 1).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "HandShip"), "$###,###,##0.00")
        nx = nx + 1

        'These things are not 'summed'  - updated as transactions added to Transaction table
        rTot.Cells(nx, 0).Text = "INVOICE TOTAL: "
        ' The invoice total is read from the stored Total field, not added up from the rows above.
        rTot.Cells(nx, 1).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total"), "$###,###,##0.00 ")
        nx = nx + 1
        'get all payments and show balance A/R
        Dim Bal As Double = 0.0
        ' Adds the Total field of every transaction for this invoice, rounding to cents after each
        ' addition. For example, 100.00 plus -40.005 gives 59.995, which rounds to 60.00 or 59.99
        ' depending on how Math.Round treats the midpoint.
        SysVar.TTransTable.ActiveIndex = "TRANS_INVOICE"
        ' The Balance row is printed only when at least one transaction exists for the invoice.
        If SysVar.TTransTable.Find("INVOICE:" & nInvoice, "TRANS_INVOICE", False, False) = True Then
            Do While DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice") = nInvoice And Not SysVar.TTransTable.EndOfTable
                Bal = Bal + DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                Bal = System.Math.Round(Bal, 2)
                SysVar.TTransTable.Next()
            Loop
            rTot.Cells(nx, 0).Text = "Balance: "
            rTot.Cells(nx, 1).Text = Format(Bal, "$###,###,##0.00 ")
            nx = nx + 1

        End If

        ' The transaction scan does not move the invoice table, but this re-find keeps it on
        ' nInvoice for anything that reads it next.
        SysVar.TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False)
        Bal = 0.0
        nx = 0
        Return rTot
    End Function

    ''' <summary>
    ''' Builds the page header: company name and invoice number in row 0, then company contact lines
    ''' on the left, the logo in the middle, and invoice date, due date, tax number and PO number on
    ''' the right.
    ''' </summary>
    Private Sub MakeHeader()
        Dim i As Integer
        i = 0
        ' The table becomes the page header before it is filled. Because the layout holds a
        ' reference to it, the cells set afterwards still appear on each page.
        Dim t As New C1.C1Preview.RenderTable(Pdoc)

        'set this up as PageHeader
        Pdoc.PageLayout.PageHeader = t

        nTotLine = 1
        t.Style.Borders.Bottom = C1.C1Preview.LineDef.Default
        t.Style.Spacing.Bottom = ".5mm"
        t.Cols(0).Width = 3.25
        t.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        t.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        t.Cols(3).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto

        t.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        t.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left

        t.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        t.Style.MeasureTrailingSpaces = True
        t.Cols(3).CellStyle.Padding.Left = "2mm"

        'Insert Logo to top of first page
        Dim cXPath As String = CStr(SysFunc.ReturnUserDataPath).ToString
        Dim logoPic As New C1.C1Preview.RenderImage()
        ' The logo is read once and copied into a new Bitmap, so the Using block can dispose the
        ' loaded image and release the file. A missing Logo.Bmp makes Image.FromFile throw.
        If imgLogo Is Nothing Then
            Using oImg As Image = Image.FromFile(cXPath.ToString & "Logo.Bmp", True)
                imgLogo = New Bitmap(oImg)
            End Using
        End If
        logoPic.Image = imgLogo
        logoPic.Height = "3.00cm"

        'Set Column titles to repeat at top of page as detail rows grow to subsequent pages.
        t.RowGroups(0, 2).Header = C1.C1Preview.TableHeaderEnum.Page

        ' The logo starts in row 1 and spans seven rows down column 1, so the text rows to its
        ' left and right line up beside it.
        t.Cells(1, 1).RenderObject = logoPic
        t.Cells(1, 1).SpanRows = 7

        ' The company name spans columns 0 and 1, so it runs above the logo column.
        t.Cells(0, 0).SpanCols = 2
        'first row headers
        t.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        t.Cells(0, 0).Style.TextColor = Color.Red
        t.Cells(0, 0).Style.FontSize = 16
        t.Cells(0, 0).Style.FontUnderline = True
        i = 0
        t.Cells(0, 2).Text = "Invoice #:"
        t.Cells(0, 2).Style.TextColor = Color.Red
        t.Cells(0, 2).Style.FontSize = 16
        t.Cells(0, 3).Text = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice").ToString.Trim
        t.Cells(0, 3).Style.TextColor = Color.Red
        t.Cells(0, 3).Style.FontSize = 16

        'start at row 1
        Dim cV1 As String = ""
        Dim cV2 As String = ""
        Dim cV3 As String = ""
        Dim cV4 As String = ""

        ' The company's street lines and city line are joined onto one header line with triple
        ' spaces between them.
        cV2 = DBFOpen.GetStrData(SysVar.TSysValueTable, "Addr1").ToString.Trim
        If DBFOpen.GetStrData(SysVar.TSysValueTable, "Addr2").ToString.Trim.Length > 0 Then
            cV2 = cV2.ToString & "   " & DBFOpen.GetStrData(SysVar.TSysValueTable, "Addr2").ToString.Trim
        End If
        'got addr2 put in to location 2 if needed
        cV3 = SysFunc.CityProv(DBFOpen.GetStrData(SysVar.TSysValueTable, "City").ToString.Trim, DBFOpen.GetStrData(SysVar.TSysValueTable, "Province").ToString.Trim, DBFOpen.GetStrData(SysVar.TSysValueTable, "PostalCode").ToString.Trim)
        If cV3.ToString.Trim.Length > 0 Then
            cV2 = cV2.ToString.Trim & "   " & cV3.ToString.Trim
        End If
        'Now phones and las line
        cV1 = "Telephone " & SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TSysValueTable, "Phone").ToString)
        ' Fax and toll-free numbers are added to the telephone line only when present.
        If DBFOpen.GetStrData(SysVar.TSysValueTable, "Fax").ToString.Trim.Length > 0 Then
            cV1 = cV1.ToString & "   FAX  " & SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TSysValueTable, "Fax").ToString)
        End If
        If DBFOpen.GetStrData(SysVar.TSysValueTable, "TollFree").ToString.Trim.Length > 0 Then
            cV1 = cV1.ToString & "   Toll Free: " & SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TSysValueTable, "TollFree").ToString)
        End If
        If DBFOpen.GetStrData(SysVar.TSysValueTable, "EMail").ToString.Trim.Length > 0 Then
            cV4 = "e-mail: " & DBFOpen.GetStrData(SysVar.TSysValueTable, "EMail").ToString.Trim
        End If
        cV4 = cV4.ToString.Trim
        i = i + 1

        t.Cells(1, 0).Style.FontSize = 10
        t.Cells(1, 0).Text = cV2.ToString
        t.Cells(1, 0).Style.FontItalic = True
        t.Cells(1, 0).Style.FontBold = True
        t.Cells(1, 0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center

        t.Cells(1, 2).Style.TextColor = Color.Blue
        t.Cells(1, 2).Text = "Invoice Date: "
        If SysVar.TInvoiceTable.Get("InvDate").IsNull = False Then
            t.Cells(1, 3).Style.TextColor = Color.Black
            t.Cells(1, 3).Text = Format(SysVar.TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
        End If

        i = i + 1
        t.Cells(2, 0).Style.FontSize = 8
        t.Cells(2, 0).Text = cV1.ToString
        t.Cells(2, 0).Style.FontItalic = True

        ' i equals 2 at this point, so this is the same row as the date cell written next to it.
        t.Cells(i, 2).Text = "Due Date: "
        If SysVar.TInvoiceTable.Get("DueDate").IsNull = False Then
            t.Cells(2, 3).Style.TextColor = Color.Black
            t.Cells(2, 3).Text = Format(SysVar.TInvoiceTable.Get("DueDate").Value, "MMM dd, yyyy")
        End If

        i = i + 1
        t.Cells(3, 0).Style.FontSize = 8
        t.Cells(3, 0).Text = cV4.ToString.Trim
        t.Cells(3, 0).Style.FontItalic = True
        t.Cells(3, 0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        ' The tax label is picked by invoice date, falling back to today when the invoice has no
        ' date, matching FillSigNature and FillTotals.
        If SysVar.TInvoiceTable.Get("InvDate").IsNull = False Then
            t.Cells(3, 2).Text = SysFunc.GetTaxText("GST", CDate(SysVar.TInvoiceTable.Get("InvDate").Value)).ToString.Trim & " #: "
        Else
            t.Cells(3, 2).Text = SysFunc.GetTaxText("GST", Now.Date).ToString.Trim & " #: "
        End If
        t.Cells(3, 3).Style.TextColor = Color.Black
        t.Cells(3, 3).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "GstNo").ToString.Trim

        i = i + 1
        t.Cells(4, 0).Style.FontSize = 8
        cV4 = " "
        If DBFOpen.GetStrData(SysVar.TSysValueTable, "WebSite").ToString.Trim.Length > 0 Then
            cV4 = "Web-site: " & DBFOpen.GetStrData(SysVar.TSysValueTable, "WebSite").ToString.Trim
        End If
        t.Cells(4, 0).Text = cV4.ToString.Trim
        t.Cells(4, 0).Style.FontItalic = True
        t.Cells(4, 0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        t.Cells(4, 2).Text = "P.O #: "
        t.Cells(4, 3).Style.TextColor = Color.Black
        t.Cells(4, 3).Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "PoNum").ToString.Trim

        ' Rows 5 and 6 hold only spaces, which gives the logo's row span real rows beside it.
        t.Cells(5, 0).Style.FontSize = 8
        t.Cells(5, 0).Text = " "
        t.Cells(5, 0).Style.FontItalic = True
        t.Cells(5, 0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        t.Cells(5, 2).Text = " "
        t.Cells(5, 3).Style.TextColor = Color.Black
        t.Cells(5, 3).Text = " "

        t.Cells(6, 0).Style.FontSize = 8
        t.Cells(6, 0).Text = " "
        t.Cells(6, 0).Style.FontItalic = True
        t.Cells(6, 0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        t.Cells(6, 2).Text = " "
        t.Cells(6, 3).Style.TextColor = Color.Black
        t.Cells(6, 3).Text = " "

        t.Cols(2).Style.FontBold = True
        t.Cols(3).Style.FontBold = True
        t.Cols(2).Style.FontSize = 10
        t.Cols(3).Style.FontSize = 10
        t = Nothing
        logoPic = Nothing
        cXPath = Nothing
        cV1 = Nothing
        cV2 = Nothing
        cV3 = Nothing
        cV4 = Nothing

    End Sub

    ''' <summary>
    ''' Builds the page footer with the configured invoice text, a thank-you line, "Page x of y" and
    ''' the copy label cW. PrHead calls it for each copy so the label changes per copy.
    ''' </summary>
    Private Sub MakeFooter(ByVal cW As String)
        '=========================================

        'footer to always appear at bottom of page
        Dim t As New C1.C1Preview.RenderTable(Pdoc)
        ' As with the header, the table is assigned before it is filled, and the layout keeps the
        ' reference.
        Pdoc.PageLayout.PageFooter = t
        t.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "InvText").ToString.Trim & vbCrLf & DBFOpen.GetStrData(SysVar.TSysValueTable, "InvText2").ToString.Trim
        t.Cells(0, 0).SpanCols = 3
        t.Cells(0, 0).Style.FontSize = 7
        t.Cells(0, 0).Style.FontItalic = True
        t.Cells(0, 0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        t.Cells(0, 0).CellStyle.Padding.Bottom = "2mm"

        t.Cells(1, 0).Text = "Thank you for your business !"
        t.Cells(1, 0).Style.FontItalic = True
        t.Cells(1, 0).Style.FontSize = 9
        t.Cells(1, 0).Style.TextColor = Color.Red
        t.Cells(1, 1).Text = " "
        t.Cells(1, 1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center

        ' [PageNo] and [PageCount] are tags that the C1 preview engine replaces with the current
        ' page number and page count when pages are laid out.
        t.Cells(1, 1).Text = "Page: [PageNo] of [PageCount]"
        t.Cells(1, 1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        t.Cells(1, 1).Style.FontBold = True
        t.Cells(1, 1).Style.FontSize = 10

        'print which copy
        t.Cells(1, 2).Text = cW.ToString.Trim
        ' The copy label sits right-aligned in the last column, so each page shows which copy it
        ' belongs to.
        t.Cells(1, 2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        t.Cells(1, 2).Style.FontBold = True
        t.Cells(1, 2).Style.FontSize = 10
        t = Nothing


    End Sub
End Class
