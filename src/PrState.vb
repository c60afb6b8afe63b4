' Builds customer statements of account for a chosen date range and sends them to a preview
' window, a print dialog or an e-mailed PDF. Each of the three buttons checks the dates, locks the
' form, clears the shared Pdoc document and calls PrintStatements. PrintStatements walks the
' customer table, and for each customer with activity in range it adds a page break, header,
' footer and transaction table, then calls Pdoc.Generate. The customer code and name boxes look
' each other up on validation, and together with ChkPrAfter they decide whether one customer or
' every customer from that point on is printed. The logo bitmap is loaded once, cached in
' oLogoImage and disposed along with Pdoc when the form closes.
Imports C1.C1Preview
Imports C1.Win.C1Input

Public Class PrState

#Region "                Class Level Declaration                        "

    ''' <summary>
    ''' Cached copy of Logo.Bmp, created on the first header build and reused for every customer's
    ''' header until FormClosing disposes it.
    ''' </summary>
    Private oLogoImage As Image = Nothing

    Private Sub LookCustomer()
        ' iStrData is shared with the lookup dialog. It is reset to a single space here and read
        ' back only when the dialog returns OK, so a cancelled search leaves the code box
        ' unchanged.
        iStrData = " "
        ' Opens the search on the customer-id column, seeded with the current box text.
        Dim dlg As New LookCust(txtCust_Code.Text.ToString, "CUSTID")
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtCust_Code.Text = iStrData.ToString
        End If
        dlg.Dispose()
    End Sub

    Private Sub LookCustName()
        iStrData = " "
        ' Same pattern as LookCustomer but searching by name. On OK only the name box changes; the
        ' matching code is filled in when the name box next validates.
        Dim dlg As New LookCust(txtCustName.Text.ToString, "NAME")
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtCustName.Text = iStrData.ToString
        End If
        dlg.Dispose()
    End Sub

#End Region

#Region "                  Printing No Previewing                        "

    Private Sub PrState_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pdoc and the cached logo are owned by this form, so both are released here. Clearing
        ' oLogoImage means a later MakeHeader would reload the file rather than hand a disposed
        ' bitmap to RenderImage.
        Pdoc.Dispose()
        If oLogoImage IsNot Nothing Then
            oLogoImage.Dispose()
            oLogoImage = Nothing
        End If
        GC.Collect()
    End Sub

    Private Sub PrState_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is swallowed and replaced by a Tab keystroke, so pressing Enter moves focus on and
        ' fires the Validating handler of the box being left.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            System.Windows.Forms.SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrState_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ReturnUserDataPath.ToString()
        ' The first system-values record is made current because MakeHeader and MakeFooter read
        ' the company name, address, phone and tax number from whatever record is current.
        TSysValueTable.First()
        LoadSysLogoFile()
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Statements")
        ToolTip.SetToolTip(btnPrint, "Print Statements directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Statements")
        ToolTip.SetToolTip(btnEmail, "E-Mail Statement")
        ToolTip.SetToolTip(C1DFromDate, "Print From Invoice / Payment Date")
        ToolTip.SetToolTip(C1DToDate, "Print To Invoice / Payment Date")
        ToolTip.SetToolTip(ChkPrAfter, "Check to Print all customers from customer name you entered in Customer Name above")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code you want print for or Print from - Press F5 or Double Click to Search / Browse Customer File")
        ToolTip.SetToolTip(txtCustName, "Enter Customer Name you want print for or Print from - Press F5 or Double Click to Search / Browse Customer File")

        ' The default range runs from 30 days before today through today. Both values are
        ' date-only, and every comparison later uses .Date, so the time of day never matters.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' Checks run in this order: To date, From date, then the range. Each failure returns
        ' before Pdoc or any control is touched. Equal dates pass and give a one-day statement.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Invoice / Payment Date!", MsgBoxStyle.OkOnly, "TO Invoice / Payment Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Invoice / Payment Date!", MsgBoxStyle.OkOnly, "From Invoice / Payment Date Validation")
            Exit Sub
        End If

        ' Only the Date part is compared, so a From and To on the same day are accepted.
        Dim dFromDate As Date = CDate(C1DFromDate.Value)
        Dim dToDate As Date = CDate(C1DToDate.Value)
        If dFromDate.Date > dToDate.Date Then
            MsgBox("Error in Invoice / Payment Date Range!", MsgBoxStyle.OkOnly, "Invoice / Payment Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        ' Pdoc is shared by all three output paths, so it is cleared before building and again
        ' after the dialog closes, dropping the previous run's pages.
        Pdoc.Clear()

        ' All inputs are locked while the document is built and shown, because PrintStatements and
        ' the Make routines reread the date and customer controls for every customer.
        btnPreview.Enabled = False
        btnEmail.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        txtCust_Code.Enabled = False
        txtCustName.Enabled = False

        PrintStatements(False)

        ' PreviewNew shows the finished document modally. The third argument is False here and
        ' True in btnPrint_Click.
        Dim dlg As New PreviewNew(Pdoc, "Print Statement", False)
        dlg.ShowDialog(Me)
        dlg.Dispose()
        Pdoc.Clear()
        GC.Collect()
        ' Preview and E-Mail stay off while ChkPrAfter is checked, matching
        ' ChkPrAfter_CheckedChanged. The other controls are always re-enabled.
        If ChkPrAfter.Checked = False Then
            btnPreview.Enabled = True
            btnEmail.Enabled = True
        End If
        btnExit.Enabled = True
        btnPrint.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        txtCust_Code.Enabled = True
        txtCustName.Enabled = True
        dFromDate = Nothing
        dToDate = Nothing
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same checks and build as btnPreview_Click, but only the four buttons are locked; the date
    ''' and customer fields stay enabled during the run.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Invoice / Payment Date!", MsgBoxStyle.OkOnly, "TO Invoice / Payment Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Invoice / Payment Date!", MsgBoxStyle.OkOnly, "From Invoice / Payment Date Validation")
            Exit Sub
        End If

        Dim dFromDate As Date = CDate(C1DFromDate.Value)
        Dim dToDate As Date = CDate(C1DToDate.Value)
        If dFromDate.Date > dToDate.Date Then
            MsgBox("Error in Invoice / Payment Date Range!", MsgBoxStyle.OkOnly, "Invoice / Payment Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        ' Clearing first keeps pages from an earlier run out of this print.
        Pdoc.Clear()

        btnPreview.Enabled = False
        btnEmail.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        Cursor.Current = Cursors.WaitCursor

        PrintStatements(False)

        Dim dlg As New PreviewNew(Pdoc, "Print Statement", True)
        dlg.ShowDialog(Me)
        dlg.Dispose()
        Pdoc.Clear()
        GC.Collect()
        If ChkPrAfter.Checked = False Then
            btnPreview.Enabled = True
            btnEmail.Enabled = True
        End If
        Cursor.Current = Cursors.Default
        btnExit.Enabled = True
        btnPrint.Enabled = True

        dFromDate = Nothing
        dToDate = Nothing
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

    ''' <summary>
    ''' Upper-cases and trims the code, pads it to the 20-character key width and seeks it on
    ''' CUSTOMER_CUSTID. Preview and E-Mail are switched off first and come back only on a hit with
    ''' ChkPrAfter unchecked, so a blank box is accepted but leaves them off.
    ''' </summary>
    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        Dim cCust As String = ""
        cCust = txtCust_Code.Text.ToString.ToUpper.Trim
        btnEmail.Enabled = False
        btnPreview.Enabled = False
        With TCustomerTable
            If cCust.ToString.Length > 0 Then
                If cCust.ToString.Length < 20 Then
                    cCust = FillInSpace(cCust.ToString, 20)           ' PADS IT TO LENGTH
                End If
                ' A miss shows a message, empties the box and cancels validation, so focus stays
                ' in the code field.
                If .Find("CUST_ID:" & PrepareStr(cCust.ToString), "CUSTOMER_CUSTID", False, False) Then
                    ' A hit copies the Company field into the name box, keeping the two boxes in
                    ' step.
                    txtCustName.Text = GetStrData(TCustomerTable, "Company").ToString.Trim
                    If ChkPrAfter.Checked = False Then
                        btnEmail.Enabled = True
                        btnPreview.Enabled = True
                    End If
                Else
                    MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                    txtCust_Code.Clear()
                    e.Cancel = True
                End If
            End If
        End With
        cCust = Nothing
    End Sub

    ''' <summary>
    ''' Appends one statement per qualifying customer to Pdoc. With a code entered it starts at that
    ''' customer; with no code it asks for confirmation and starts at the first record. Customers
    ''' are then walked in company-name order. The loop stops after the first customer when a code
    ''' is given and ChkPrAfter is unchecked, so ChkPrAfter turns a single statement into every
    ''' customer from that name onward.
    ''' </summary>
    Private Sub PrintStatements(ByVal lToPrint As Boolean)
        Dim fFirst As Boolean = True
        Dim bPrintCust As Boolean = False
        Dim cCustCode As String = ""
        Dim cCust As String = ""
        Dim dFromDate As Date
        Dim dToDate As Date
        Dim nOpenBalance As Double = 0
        Cursor.Current = Cursors.WaitCursor
        dFromDate = CDate(C1DFromDate.Value)
        dToDate = CDate(C1DToDate.Value)

        cCustCode = txtCust_Code.Text.ToString.ToUpper.Trim
        With TCustomerTable
            ' Company order is the walking order; the Find below uses the id index only to put the
            ' cursor on the starting customer.
            .ActiveIndex = "CUSTOMER_COMPANY"

            If cCustCode.ToString.Length > 0 Then
                If cCustCode.ToString.Length < 20 Then
                    cCustCode = FillInSpace(cCustCode.ToString, 20)           ' PADS IT TO LENGTH
                End If
                ' The code box has already passed txtCust_Code_Validating against this same padded
                ' key, so this Find lands on that customer.
                .Find("CUST_ID:" & PrepareStr(cCustCode.ToString), "CUSTOMER_CUSTID", False, False)
            Else
                ' Answering No returns with nothing added to Pdoc.
                If MsgBox("Print Statements for All Customers with Outstanding Balances?", MsgBoxStyle.YesNo, "Print Statements") = MsgBoxResult.No Then
                    Exit Sub
                End If
                .First()
            End If

            While Not .EndOfTable
                ' Per-customer state is reset on each pass. bPrintCust records whether any
                ' transaction falls in range, and nOpenBalance sums everything dated before the
                ' From date.
                bPrintCust = False
                nOpenBalance = 0
                cCust = GetStrData(TCustomerTable, "Cust_Id").ToString
                With TTransTable
                    .ActiveIndex = "TRANS_CUSTID"
                    ' Seeks this customer's first transaction and reads forward while the id still
                    ' matches. The loop relies on one customer's transactions sitting next to each
                    ' other on TRANS_CUSTID.
                    If .Find("CUST_ID:" & PrepareStr(cCust.ToString), "TRANS_CUSTID", True, False) Then
                        While GetStrData(TTransTable, "Cust_Id").ToString = cCust.ToString And Not .EndOfTable

                            ' When CheckBadDebt returns True, the empty Then branch skips the
                            ' transaction, so it counts toward neither the opening balance nor the
                            ' in-range test.
                            If CheckBadDebt(GetInt64Data(TTransTable, "Invoice")) Then
                            Else
                                If Not .Get("TransDate").IsNull Then
                                    ' A transaction before the range adds its Total to the opening
                                    ' balance, rounded to two decimals after each addition. One
                                    ' inside the range only marks the customer for printing. One
                                    ' after the To date, or undated, is ignored. With From on the
                                    ' 1st, earlier totals of 100 and -40 give an opening balance
                                    ' of 60. A customer whose only activity is before the range is
                                    ' not printed, even with a balance.
                                    If CDate(.Get("TransDate").Value).Date < dFromDate.Date Then
                                        nOpenBalance = nOpenBalance + GetDoubleData(TTransTable, "Total")
                                        nOpenBalance = Math.Round(nOpenBalance, 2)

                                    ElseIf CDate(.Get("TransDate").Value).Date >= dFromDate.Date And CDate(.Get("TransDate").Value).Date <= dToDate.Date Then
                                        bPrintCust = True

                                    End If
                                End If
                            End If
                            .Next()
                        End While
                    End If
                End With
                If bPrintCust = True Then
                    ' Page settings are reapplied for each printed customer: 0.3 inch margins,
                    ' Times New Roman and blue text by default.
                    Me.Pdoc.AllowNonReflowableDocs = True
                    Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
                    Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
                    Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
                    Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
                    Pdoc.Style.FontName = "Times New Roman"
                    Pdoc.Style.TextColor = Color.Blue
                    ' Every statement after the first starts on a new page. fFirst is only cleared
                    ' once a customer is actually printed, so skipped customers never cause a
                    ' leading break.
                    If fFirst = True Then
                        fFirst = False
                    Else
                        InvPageBreak()
                    End If

                    ' MakeHeader reads the current TCustomerTable record, which is still this
                    ' customer because the scan above moves only TTransTable. Generate runs before
                    ' the loop moves on and MakeHeader assigns the next PageHeader.
                    MakeHeader()
                    MakeFooter()
                    MakeBody(cCust.ToString, nOpenBalance)
                    Pdoc.Generate()
                End If

                ' Single-customer mode ends here. Otherwise the index is set back to company order
                ' before Next, so the walk continues by name.
                If ChkPrAfter.Checked = False And txtCust_Code.Text.ToString.Trim.Length > 0 Then
                    Exit While
                Else
                    .ActiveIndex = "CUSTOMER_COMPANY"
                    .Next()
                End If

            End While
        End With
        fFirst = Nothing
        bPrintCust = Nothing
        cCustCode = Nothing
        cCust = Nothing
        dFromDate = Nothing
        dToDate = Nothing
        nOpenBalance = Nothing
        Exit Sub
    End Sub

    Private Sub InvPageBreak()
        ' An empty table whose only purpose is BreakBefore = Page, forcing the following statement
        ' onto a fresh page.
        Dim Rt As New RenderTable(Pdoc)

        Rt.BreakBefore = BreakEnum.Page
        Pdoc.Body.Children.Add(Rt)
        Rt = Nothing
        Exit Sub
    End Sub

    ''' <summary>
    ''' Returns True only when ChkBadDebt is unchecked, the invoice is found and its BadDebt flag is
    ''' set. Checking ChkBadDebt therefore brings bad debts into the statement, and a transaction
    ''' whose invoice is not found is treated as normal.
    ''' </summary>
    Private Function CheckBadDebt(ByVal nInv As Int64) As Boolean
        Dim fCheck As Boolean = False
        If Not ChkBadDebt.Checked Then
            If TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False) Then
                If GetBooleanData(TInvoiceTable, "BadDebt") Then
                    fCheck = True
                End If
            End If
        End If
        Return fCheck
    End Function

    Private Sub txtCustName_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustName.DoubleClick
        LookCustName()
    End Sub

    Private Sub txtCustName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustName.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustName()
        End If
    End Sub

    ''' <summary>
    ''' Name counterpart of txtCust_Code_Validating: it pads to the 50-character name key, seeks on
    ''' CUSTOMER_COMPANY and fills the code box on a hit. On a miss the box is cleared but e.Cancel
    ''' is left unset, so focus can leave with an empty name.
    ''' </summary>
    Private Sub txtCustName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCustName.Validating
        Dim cCust As String = ""
        cCust = txtCustName.Text.ToString.ToUpper.Trim
        btnEmail.Enabled = False
        btnPreview.Enabled = False
        With TCustomerTable
            If cCust.ToString.Length > 0 Then
                If cCust.ToString.Length < 50 Then
                    cCust = FillInSpace(cCust.ToString, 50)
                End If

                If .Find("COMPANY:" & PrepareStr(cCust.ToString), "CUSTOMER_COMPANY", True, False) Then
                    txtCust_Code.Text = GetStrData(TCustomerTable, "Cust_Id").ToString.Trim
                    If ChkPrAfter.Checked = False Then
                        btnEmail.Enabled = True
                        btnPreview.Enabled = True
                    End If
                Else
                    MsgBox("Customer Name NOT on File.", MsgBoxStyle.Critical, "Customer Name Validation")
                    txtCustName.Clear()
                End If
            End If
        End With
        cCust = Nothing
    End Sub

    Private Sub ChkPrAfter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPrAfter.CheckedChanged
        ' While checked, Preview and E-Mail are off, so a run over every customer from a given
        ' name onward can only be started through Print.
        If ChkPrAfter.Checked = True Then
            btnPreview.Enabled = False
            btnEmail.Enabled = False
        Else
            btnPreview.Enabled = True
            btnEmail.Enabled = True
        End If
    End Sub

    Private Sub btnEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmail.Click
        ' The confirmation comes before the date checks, so answering No changes nothing on the
        ' form.
        If MsgBox("E-Mail Statement in PDF format?", MsgBoxStyle.YesNo, "E-Mail Statement") = MsgBoxResult.Yes Then
            If C1DToDate.ValueIsDbNull Then
                MsgBox("Error in To Invoice / Payment Date!", MsgBoxStyle.OkOnly, "TO Invoice / Payment Date Validation")
                Exit Sub
            End If

            If C1DFromDate.ValueIsDbNull Then
                MsgBox("Error in From Invoice / Payment Date!", MsgBoxStyle.OkOnly, "From Invoice / Payment Date Validation")
                Exit Sub
            End If

            Dim dFromDate As Date = CDate(C1DFromDate.Value)
            Dim dToDate As Date = CDate(C1DToDate.Value)
            If dFromDate.Date > dToDate.Date Then
                MsgBox("Error in Invoice / Payment Date Range!", MsgBoxStyle.OkOnly, "Invoice / Payment Date Range Validation")
                Exit Sub
            End If

            Cursor.Current = Cursors.WaitCursor

            Pdoc.Clear()

            btnPreview.Enabled = False
            btnEmail.Enabled = False
            btnExit.Enabled = False
            btnPrint.Enabled = False
            C1DFromDate.Enabled = False
            C1DToDate.Enabled = False
            txtCust_Code.Enabled = False
            txtCustName.Enabled = False

            Cursor.Current = Cursors.WaitCursor
            ' A status window stays up while the statements are built and exported, and is
            ' disposed right after the export.
            Dim frmStat As New frmStatus
            frmStat.Show("Creating PDF File.... Please wait.....")

            PrintStatements(False)

            Cursor.Current = Cursors.WaitCursor
            ' The PDF is written as STATE.PDF in the user data folder, while the EMail dialog
            ' below receives just the bare file name.
            Pdoc.Export(ReturnUserDataPath.ToString & "STATE.PDF", True)
            Cursor.Current = Cursors.WaitCursor
            frmStat.Dispose()

            Dim cCust As String = ""
            Dim cAddr As String = ""
            ' The recipient is the lower-cased EMail field of the customer in the code box. With
            ' no matching customer, cAddr stays empty and the dialog opens without an address.
            cCust = txtCust_Code.Text.ToString.Trim
            cCust = FillInSpace(cCust.ToString, 20)        ' PADS IT TO LENGTH
            If TCustomerTable.Find("CUST_ID:" & PrepareStr(cCust.ToString), "CUSTOMER_CUSTID", False, False) Then
                cAddr = GetStrData(TCustomerTable, "EMail").ToString.Trim.ToLower
            End If

            Dim cmesg As String = "STATEMENT Attached in PDF format"
            Dim csubject As String = "Re: Statement of Accounts"
            Dim dlg As New EMail(cAddr.ToString, cmesg, "STATE.PDF", csubject.ToString)
            dlg.ShowDialog()
            dlg.Dispose()

            ' Repaints the form after the modal dialogs close, before the controls are re-enabled.
            Me.Refresh()
            Cursor.Current = Cursors.Default
            If ChkPrAfter.Checked = False Then
                btnPreview.Enabled = True
                btnEmail.Enabled = True
            End If
            btnExit.Enabled = True
            btnPrint.Enabled = True
            C1DFromDate.Enabled = True
            C1DToDate.Enabled = True
            txtCust_Code.Enabled = True
            txtCustName.Enabled = True
            dFromDate = Nothing
            dToDate = Nothing
            cCust = Nothing
            cAddr = Nothing
            cmesg = Nothing
            csubject = Nothing
            GC.Collect()
            Cursor.Current = Cursors.Default
        End If
        Exit Sub
    End Sub

    ''' <summary>
    ''' Wraps FillPayDetail's table with grid lines on every cell and appends it to the document
    ''' body, after MakeHeader and MakeFooter have set the page header and footer.
    ''' </summary>
    Private Sub MakeBody(ByVal cCust As String, ByVal nOpen As Double)
        Dim rt As New RenderTable(Pdoc)                    ' Body Region Table

        rt = FillPayDetail(rt, cCust.ToString, nOpen)

        rt.Style.GridLines.All = LineDef.Default          ' THIS PUTS GRID LINES INTO EVERY CELL
        rt.Style.GridLines.Horz = LineDef.Default
        rt.Style.GridLines.Vert = LineDef.Default

        Pdoc.Body.Children.Add(rt)
        rt = Nothing
        Exit Sub
    End Sub

    ''' <summary>
    ''' Builds one customer's statement table: a repeating column header, a Balance Forward row
    ''' carrying nOpen, one row per in-range transaction with a running balance, then a blank
    ''' spacer, a tax summary and a BALANCE DUE row. nOpen must be the pre-range total from
    ''' PrintStatements, so the final balance equals nOpen plus every in-range Total.
    ''' </summary>
    Private Function FillPayDetail(ByVal rDetail As RenderTable, ByVal cCust As String, ByVal nOpen As Double) As RenderTable
        rDetail.CellStyle.Padding.All = "1mm"
        rDetail.Style.FontSize = 10

        ' Row 0 is a page header group, so the column titles repeat on each page of a long
        ' statement.
        rDetail.RowGroups(0, 1).Header = TableHeaderEnum.Page

        rDetail.Rows(0).Style.TextColor = Color.Black
        rDetail.Rows(0).Style.BackColor = Color.LightGray
        rDetail.Cells(0, 0).Text = "DATE"
        rDetail.Cells(0, 1).Text = "DESCRIPTION"
        rDetail.Cells(0, 2).Text = "P.O #"
        rDetail.Cells(0, 3).Text = "DEBIT"
        rDetail.Cells(0, 4).Text = "CREDIT"
        rDetail.Cells(0, 5).Text = "BALANCE"

        'Put sizing mode for each column
        rDetail.Cols(0).SizingMode = TableSizingModeEnum.Auto
        ' Column 1, the description, is the only column left without Auto sizing.
        rDetail.Cols(2).SizingMode = TableSizingModeEnum.Auto
        rDetail.Cols(3).SizingMode = TableSizingModeEnum.Auto
        rDetail.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
        rDetail.Cols(4).SizingMode = TableSizingModeEnum.Auto
        rDetail.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
        rDetail.Cols(5).SizingMode = TableSizingModeEnum.Auto
        rDetail.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right

        rDetail.Rows(0).Style.FontBold = True
        Dim i As Integer = 1
        Dim nOpenBal As Double = 0
        Dim cP_O As String = ""
        Dim cDescrp As String = ""
        Dim dFromDate As Date
        Dim dToDate As Date
        Dim nGst As Double = 0
        Dim nPst As Double = 0
        Dim nOTax As Double = 0
        Dim bPrintCust As Boolean = False

        dFromDate = CDate(C1DFromDate.Value)
        dToDate = CDate(C1DToDate.Value)
        nOpenBal = nOpen
        ' The forward balance row is dated with the From date and shows only the BALANCE column.
        rDetail.Cells(1, 0).Text = Format(C1DFromDate.Value, "MMM dd, yyyy")
        rDetail.Cells(1, 1).Text = "Balance Forward"
        rDetail.Cells(1, 5).Text = Format(nOpenBal, "$###,###,##0.00")
        rDetail.Rows(1).Style.TextColor = Color.Blue
        rDetail.Rows(1).Style.FontSize = 9
        i = i + 1
        bPrintCust = False
        ' **********************************************************************
        ' *                   Print all transactions in date range             *
        ' **********************************************************************
        With TTransTable
            .ActiveIndex = "TRANS_CUSTID"
            If .Find("CUST_ID:" & PrepareStr(cCust.ToString), "TRANS_CUSTID", True, False) Then
                While GetStrData(TTransTable, "Cust_Id").ToString.Trim = cCust.ToString.Trim And Not .EndOfTable
                    bPrintCust = True
                    ' bPrintCust is reused per transaction here: it is True unless the invoice is
                    ' an excluded bad debt.
                    If CheckBadDebt(GetInt64Data(TTransTable, "Invoice")) Then
                        bPrintCust = False
                    End If

                    If bPrintCust = True Then
                        cP_O = " "
                        ' The PO number comes from the linked invoice. A missing invoice leaves a
                        ' single space, which prints blank after Trim.
                        If TInvoiceTable.Find("INVOICE:" & GetInt64Data(TTransTable, "Invoice"), "INVOICE_INVOICE", False, False) Then
                            cP_O = GetStrData(TInvoiceTable, "PONum").ToString.Trim
                        End If
                        ' Only dated, in-range transactions add rows and move the balance. Earlier
                        ' ones are already inside nOpen, so adding them here would count them
                        ' twice.
                        If Not .Get("TransDate").IsNull AndAlso (CDate(.Get("TransDate").Value).Date >= dFromDate.Date And CDate(.Get("TransDate").Value).Date <= dToDate.Date) Then
                            nOpenBal = nOpenBal + GetDoubleData(TTransTable, "Total")
                            nOpenBal = Math.Round(nOpenBal, 2)
                            rDetail.Cells(i, 0).Text = Format(TTransTable.Get("TransDate").Value, "MMM dd, yyyy")
                            rDetail.Rows(i).Style.TextColor = Color.Blue
                            If GetStrData(TTransTable, "TransType").ToString = "I" Then
                                nGst = nGst + GetDoubleData(TTransTable, "Gst")
                                nGst = Math.Round(nGst, 2)

                                nPst = nPst + GetDoubleData(TTransTable, "Pst")
                                nPst = Math.Round(nPst, 2)

                                nOTax = nOTax + GetDoubleData(TTransTable, "OtherTax1")
                                nOTax = Math.Round(nOTax, 2)

                                rDetail.Cells(i, 1).Text = "Invoice #: " & GetInt64Data(TTransTable, "Invoice")
                                rDetail.Cells(i, 2).Text = cP_O.ToString.Trim
                                rDetail.Cells(i, 3).Text = Format(GetDoubleData(TTransTable, "Total"), "$###,###,##0.00")
                            Else
                                ' The description is built from payment type, cheque number and
                                ' target invoice; each Trim drops the gap left by a blank type or
                                ' cheque number.
                                cDescrp = "Payment - " & GetStrData(TTransTable, "PayType").ToString.Trim & " " & GetStrData(TTransTable, "CheqNo").ToString.TrimEnd()
                                cDescrp = cDescrp.ToString.Trim
                                cDescrp = cDescrp & " - Applied to Invoice #: " & GetInt64Data(TTransTable, "Invoice")
                                cDescrp = cDescrp.ToString.Trim
                                rDetail.Cells(i, 1).Text = cDescrp.ToString.Trim
                                rDetail.Cells(i, 2).Text = cP_O.ToString.Trim
                                ' The parentheses in this format string are literal characters
                                ' around the amount.
                                rDetail.Cells(i, 4).Text = Format(GetDoubleData(TTransTable, "Total") * -1.0, "($###,###,##0.00)")
                            End If
                            rDetail.Cells(i, 5).Text = Format(nOpenBal, "$###,###,##0.00")
                            rDetail.Cells(i, 4).Style.FontSize = 9
                            i = i + 1
                        End If
                    End If
                    .Next()
                End While
            End If
        End With
        ' Row i gets no text but spans all six columns, acting as a spacer before the summary.
        rDetail.Cells(i, 0).SpanCols = 6
        i = i + 1
        ' GST is always listed, even at zero, under the tax name that GetTaxText returns for the
        ' To date. PST and the other tax are appended only when positive.
        cDescrp = GetTaxText("GST", CDate(C1DToDate.Value).Date).ToString.Trim & " Included: " & Format(nGst, "$###,###,##0.00")
        If nPst > 0 Then
            cDescrp = cDescrp.ToString & "     " & iPstText.ToString.Trim & " Included: " & Format(nPst, "$###,###,##0.00")
        End If
        If nOTax > 0 Then
            cDescrp = cDescrp.ToString & "       " & iOtherTax1Text.ToString.Trim & " Included: " & Format(nOTax, "$###,###,##0.00")
        End If
        rDetail.Cells(i, 0).SpanCols = 6
        rDetail.Cells(i, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        rDetail.Cells(i, 0).Text = cDescrp.ToString
        rDetail.Rows(i).Style.TextColor = Color.Blue
        rDetail.Rows(i).Style.FontBold = True
        rDetail.Rows(i).Style.FontSize = 11
        i = i + 1
        ' The label spans the first five columns and right-aligns against the amount in column 5.
        rDetail.Cells(i, 0).SpanCols = 5
        rDetail.Cells(i, 0).Style.TextAlignHorz = AlignHorzEnum.Right
        rDetail.Cells(i, 0).Text = "BALANCE DUE: "
        rDetail.Cells(i, 5).Style.TextAlignHorz = AlignHorzEnum.Right

        rDetail.Cells(i, 5).Text = Format(nOpenBal, "$###,###,##0.00")

        rDetail.Rows(i).Style.TextColor = Color.Blue
        rDetail.Rows(i).Style.FontBold = True
        i = i + 1
        i = 0
        nGst = 0
        nPst = 0
        bPrintCust = False
        nOpenBal = 0
        cP_O = Nothing
        cDescrp = Nothing
        dFromDate = Nothing
        dToDate = Nothing
        nOTax = 0
        Return rDetail
    End Function

    ''' <summary>
    ''' Builds the page header: the logo at left spanning four rows, the company name and contact
    ''' block in the middle, space-padded cells on the right, and in row 5 the sub-header with the
    ''' customer and statement blocks. The table is assigned as PageHeader first and filled
    ''' afterwards.
    ''' </summary>
    Private Sub MakeHeader()
        Dim oHeadTop As New RenderTable(Pdoc)            ' Top Header Region
        Pdoc.PageLayout.PageHeader = oHeadTop

        oHeadTop.Style.Borders.Bottom = LineDef.Default
        oHeadTop.Style.Spacing.Bottom = ".5mm"

        oHeadTop.Cols(0).SizingMode = TableSizingModeEnum.Auto
        oHeadTop.Cols(2).SizingMode = TableSizingModeEnum.Auto
        oHeadTop.Cols(3).SizingMode = TableSizingModeEnum.Auto
        oHeadTop.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        oHeadTop.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        ' Trailing spaces are measured, so the space-only cells in column 2 below take up width.
        oHeadTop.Style.MeasureTrailingSpaces = True

        Dim cPath As String = ""
        cPath = ReturnUserDataPath.ToString
        Dim oLogo As RenderImage = New RenderImage()
        ' Logo.Bmp is read only once. The file image is copied into a new Bitmap and then disposed
        ' by Using, so the cached copy does not keep the file open. A missing file makes
        ' Image.FromFile throw.
        If oLogoImage Is Nothing Then
            Using oImg As Image = Image.FromFile(cPath.ToString & "Logo.Bmp", True)
                oLogoImage = New Bitmap(oImg)
            End Using
        End If
        oLogo.Image = oLogoImage
        oLogo.Height = "2.25cm"
        oHeadTop.RowGroups(0, 2).Header = TableHeaderEnum.Page

        '----- Fill In Top Header with Logo, Company Name and Table for Address and Order Info
        oHeadTop.Cells(0, 0).RenderObject = oLogo
        oHeadTop.Cells(0, 0).SpanRows = 4
        oHeadTop.Cells(0, 1).Text = GetStrData(TSysValueTable, "Company").ToString.Trim
        oHeadTop.Cells(0, 1).Style.TextColor = Color.Red
        oHeadTop.Cells(0, 1).Style.FontSize = 18
        oHeadTop.Cells(0, 1).Style.FontUnderline = True
        ' *****************************************
        ' *         MAKE COMPANY ADDRESS LINE      *
        ' *****************************************
        Dim oTEle As String = ""
        Dim cAddr As String = ""
        Dim cCity As String = ""
        Dim cCEmail As String = ""

        ' The address line joins Addr1, an optional Addr2 and the city/province/postal string,
        ' with three spaces between parts.
        cAddr = GetStrData(TSysValueTable, "Addr1").ToString.Trim
        If GetStrData(TSysValueTable, "Addr2").ToString.Trim.Length > 0 Then
            cAddr = cAddr.ToString & "   " & GetStrData(TSysValueTable, "Addr2").ToString.Trim
        End If

        cCity = CityProv(GetStrData(TSysValueTable, "City").ToString.Trim, GetStrData(TSysValueTable, "Province").ToString.Trim, GetStrData(TSysValueTable, "PostalCode").ToString.Trim)
        If cCity.ToString.Trim.Length > 0 Then
            cAddr = cAddr.ToString.Trim & "   " & cCity.ToString.Trim
        End If

        ' Telephone is always printed and FAX only when set; email and website share the third
        ' line of the block.
        oTEle = "Telephone " & ReturnPhoneFormat(GetStrData(TSysValueTable, "Phone").ToString)
        If GetStrData(TSysValueTable, "Fax").ToString.Trim.Length > 0 Then
            oTEle = oTEle.ToString & "   FAX  " & ReturnPhoneFormat(GetStrData(TSysValueTable, "Fax").ToString)
        End If
        If GetStrData(TSysValueTable, "EMail").ToString.Trim.Length > 0 Then
            cCEmail = GetStrData(TSysValueTable, "EMail").ToString.Trim
        End If
        If GetStrData(TSysValueTable, "WebSite").ToString.Trim.Length > 0 Then
            cCEmail = cCEmail.ToString & "  " & GetStrData(TSysValueTable, "WebSite").ToString.Trim
        End If
        cCEmail = cCEmail.ToString.Trim
        oHeadTop.Cells(1, 1).Style.FontSize = 8
        oHeadTop.Cells(1, 1).Text = cAddr.ToString & vbCrLf & oTEle.ToString & vbCrLf & cCEmail.ToString
        oHeadTop.Cells(1, 1).SpanRows = 4
        oHeadTop.Cells(1, 1).Style.FontItalic = True
        oHeadTop.Cells(1, 1).Style.TextAlignVert = AlignVertEnum.Center

        ' Space-only text keeps rows 1 to 3 of column 2 from collapsing and gives that column its
        ' width.
        oHeadTop.Cells(1, 2).Text = "                   "
        oHeadTop.Cells(2, 2).Text = "                   "
        oHeadTop.Cells(3, 2).Text = "                   "
        oHeadTop.Cols(2).Style.FontBold = True
        oHeadTop.Cols(3).Style.FontBold = True
        oHeadTop.Cells(4, 2).Text = " "

        '   ****************************************************
        '   *       CALL TO CREATE THE SUBHEADER TABLE         *
        '   ****************************************************
        Dim oSUB As New RenderTable(Pdoc)        ' THIS IS THE SUBHEADER IN TOP HEADER REGION

        oSUB = MakeSubHeader(oSUB)
        ' Row 5 spans the three columns and carries the sub-header table built below.
        oHeadTop.Cells(5, 0).SpanCols = 3
        oHeadTop.Cells(5, 0).RenderObject = oSUB
        oHeadTop = Nothing
        oLogo = Nothing
        oTEle = Nothing
        cAddr = Nothing
        cCity = Nothing
        cCEmail = Nothing
        oSUB = Nothing
        Exit Sub
    End Sub

    Private Function MakeSubHeader(ByVal rTop As RenderTable) As RenderTable
        ' Page numbering is set back to 1 where this table starts; this table is rebuilt for each
        ' customer's header.
        rTop.PageNumberingChange = New PageNumberingChange(PageNumberingChangeModeEnum.Set, 1)
        rTop.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        rTop.Rows(0).CellStyle.Padding.All = "1mm"
        rTop.RowGroups(0, 2).Header = TableHeaderEnum.Page
        rTop.Rows(0).Style.Borders.Top = LineDef.Default
        rTop.Rows(0).Style.Borders.Bottom = LineDef.Default
        rTop.Rows(0).Style.Borders.Right = LineDef.Default
        rTop.Rows(0).Style.Borders.Left = LineDef.Default
        rTop.Cells(0, 1).Style.Borders.Left = LineDef.Default
        rTop.Rows(0).Style.BackColor = Color.LightGray
        ' The title spans both columns. Row 1 holds the customer block on the left and the
        ' statement-date block on the right.
        rTop.Cells(0, 0).SpanCols = 2
        rTop.Cells(0, 0).Text = "STATEMENT OF ACCOUNT"
        rTop.Rows(0).Style.FontBold = True
        rTop.Rows(0).Style.FontSize = 14
        rTop.Rows(0).Style.TextColor = Color.Red

        Dim oCInfo As New RenderTable(Pdoc)
        oCInfo = FillCustInfo(oCInfo)
        Dim oOrdinfo As New RenderTable(Pdoc)
        oOrdinfo = FillStateInfo(oOrdinfo)
        rTop.Cells(1, 0).RenderObject = oCInfo
        rTop.Cells(1, 1).RenderObject = oOrdinfo
        oOrdinfo = Nothing
        oCInfo = Nothing
        Return rTop
    End Function

    ''' <summary>
    ''' The footer has three cells: the GST number on the left (only when a GST label is
    ''' configured), a thank-you line, and page numbering. The [PageNo] and [PageCount] tags are
    ''' filled in by the preview library when the document is generated.
    ''' </summary>
    Private Sub MakeFooter()
        Dim rFoot As New RenderTable(Pdoc)
        Pdoc.PageLayout.PageFooter = rFoot

        If iGstText.ToString.Trim.Length > 0 Then
            rFoot.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left
            rFoot.Cells(0, 0).Text = GetTaxText("GST", CDate(C1DToDate.Value).Date).ToString.Trim & " #: " & GetStrData(TSysValueTable, "GstNo").ToString.Trim
            rFoot.Cells(0, 0).Style.FontBold = True
            rFoot.Cells(0, 0).Style.FontSize = 10
        End If

        '--------- Make Center Footer
        rFoot.Cells(0, 1).Text = "Thank you for your business!"
        rFoot.Cells(0, 1).Style.TextAlignHorz = AlignHorzEnum.Right
        rFoot.Cells(0, 1).Style.FontBold = True
        rFoot.Cells(0, 1).Style.FontItalic = True
        rFoot.Cells(0, 1).Style.FontSize = 10

        '-------- Make Right Footer
        rFoot.Cells(0, 2).Text = "Page: [PageNo] of [PageCount]"
        rFoot.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Right
        rFoot.Cells(0, 2).Style.FontBold = True
        rFoot.Cells(0, 2).Style.FontSize = 10
        rFoot = Nothing
        Exit Sub
    End Sub

    Private Function FillCustInfo(ByVal rCust As RenderTable) As RenderTable
        ' Index 0 is unused. Slots 1 to 6 are pre-filled with a space so any line not reached
        ' prints blank.
        Dim cInfo(6) As String           'Customer information to put into table
        Dim cCity As String = ""
        Dim nLine As Integer = 1
        For nLine = 1 To 6
            cInfo(nLine) = " "
        Next
        nLine = 1
        ' ****** Company Name and Address..
        cInfo(nLine) = GetStrData(TCustomerTable, "Company").ToString.Trim
        nLine = nLine + 1

        ' Optional lines (Comp2, Addr2) are only taken when present, so later lines move up. The
        ' city line is dropped when it trims to one character or less.
        If GetStrData(TCustomerTable, "Comp2").ToString.Trim.Length > 0 Then
            cInfo(nLine) = GetStrData(TCustomerTable, "Comp2").ToString.Trim
            nLine = nLine + 1
        End If

        cInfo(nLine) = GetStrData(TCustomerTable, "Addr1").ToString.Trim
        nLine = nLine + 1

        If GetStrData(TCustomerTable, "Addr2").ToString.Trim.Length > 0 Then
            cInfo(nLine) = GetStrData(TCustomerTable, "Addr2").ToString.Trim
            nLine = nLine + 1
        End If

        cCity = CityProv(GetStrData(TCustomerTable, "City").ToString, GetStrData(TCustomerTable, "Province").ToString, GetStrData(TCustomerTable, "PostalCode").ToString)
        If cCity.ToString.Trim.Length > 1 Then
            cInfo(nLine) = cCity.ToString.Trim
            nLine = nLine + 1
        End If

        ' Rows 0 and 1 form a page header group for this nested table.
        rCust.RowGroups(0, 2).Header = TableHeaderEnum.Page

        Dim i As Integer = 1
        rCust.Cells(0, 0).Text = " "
        ' Rows 1 to 4 are always written; rows 5 and 6 only when non-blank. For a customer without
        ' Comp2 or Addr2 the slots hold name, Addr1, city and three blanks, so rows 1 to 4 are
        ' written and i ends at 5.
        rCust.Cells(i, 0).Text = cInfo(1).ToString.Trim          ' COMPANY NAME
        i = i + 1
        rCust.Cells(i, 0).Text = cInfo(2).ToString.Trim          ' ALT NAME
        i = i + 1
        rCust.Cells(i, 0).Text = cInfo(3).ToString.Trim          ' ADDR1
        i = i + 1
        rCust.Cells(i, 0).Text = cInfo(4).ToString.Trim          ' ADD2
        i = i + 1
        If cInfo(5).ToString.Trim.Length > 0 Then
            rCust.Cells(i, 0).Text = cInfo(5).ToString.Trim          ' CITY/PROV
            i = i + 1
        End If
        If cInfo(6).ToString.Trim.Length > 0 Then
            rCust.Cells(i, 0).Text = cInfo(6).ToString.Trim
            i = i + 1
        End If
        ' Make sure all Lines have some info, so lines are not deleted
        If i <= 6 Then
            ' The remaining rows up to 6 get two spaces, so the block always has seven rows and
            ' keeps a steady height.
            For i = i To 6
                rCust.Cells(i, 0).Text = "  "
            Next
        End If
        rCust.Style.FontBold = True
        cInfo = Nothing
        nLine = Nothing
        cCity = Nothing
        i = Nothing
        Return rCust
    End Function

    ''' <summary>
    ''' Right-hand block of the sub-header: a blank row, the Statement Date taken from the To date,
    ''' then rows 2 to 6 padded with spaces so it matches the seven-row customer block beside it.
    ''' </summary>
    Private Function FillStateInfo(ByVal vInfo As RenderTable) As RenderTable

        vInfo.Cols(0).SizingMode = TableSizingModeEnum.Auto
        vInfo.Cols(0).CellStyle.Padding.Left = "1mm"
        vInfo.Cols(1).CellStyle.Padding.Left = "2mm"
        vInfo.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Right
        vInfo.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Left
        vInfo.Cols(0).Style.FontBold = True
        vInfo.Cols(1).Style.FontBold = True          ' VALUES ARE LIKE LABELS
        vInfo.Cells(0, 0).Text = " "

        vInfo.Cells(1, 0).Text = "Statement Date: "
        vInfo.Cells(1, 1).Text = Format(C1DToDate.Value, "MMM dd, yyyy")
        vInfo.Rows(1).Style.FontSize = 12

        Dim i As Integer = 2
        ' i starts at 2, so this padding always runs and fills rows 2 to 6.
        If i <= 6 Then
            For i = i To 6
                vInfo.Cells(i, 0).Text = "  "
            Next
        End If
        vInfo.Style.FontBold = True
        vInfo.Style.FontSize = 10
        i = 0
        Return vInfo
    End Function

#End Region

End Class
