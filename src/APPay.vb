' Records a vendor payment against that vendor's due payable invoices, and can print it as a
' cheque. Validating the vendor code totals what is owed. Distribute then loads each invoice's
' outstanding balance (invoice total minus posted payment details) into a grid bound to an
' in-memory table. The pay-one, pay-all, double-click and cell-edit handlers move money between
' the running fields nToApply and nApplied. Posting refuses unless the applied sum equals the
' payment amount, locks the affected invoice rows, and writes one cash header, one detail row per
' paid invoice and the updated invoice balances under one transaction number; the cheque button
' previews a cheque laid out from an XML report and then runs the same posting path.
Imports System.IO
Imports C1.C1Preview

Public Class APPay

    'For validations
    Private cVendCode As String
    ''' <summary>
    ''' Running total already placed in the grid's APPLY column. Every handler that edits an apply
    ''' value keeps it, together with nToApply, summing to the payment amount.
    ''' </summary>
    Private nApplied As Double
    ''' <summary>
    ''' Part of the payment amount still unassigned. Both totals are rounded to cents after each
    ''' change, so the labels and the post-time balance check compare cleanly.
    ''' </summary>
    Private nToApply As Double
    ''' <summary>
    ''' Holds the single PAYBAL table bound to the grid. It is created once at load and cleared
    ''' between payments, never rebuilt.
    ''' </summary>
    Private dsPay As System.Data.DataSet

    ''' <summary>
    ''' Opens the vendor lookup seeded with the typed text. Only when the lookup closes with OK is
    ''' the selection it left in the shared SysVar.iStrData copied into the vendor box.
    ''' </summary>
    Private Sub LookVendor()
        SysVar.iStrData = " "

        Dim frmFindVendor As New LookVend(txtVendor.Text.ToString())

        'Show Finder
        If frmFindVendor.ShowDialog() = DialogResult.OK Then
            txtVendor.Text = SysVar.iStrData.ToString
        End If
        frmFindVendor.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the payment-type list in PAYTYPE_PAYTYPE index order and preselects the entry whose
    ''' trimmed, upper-cased text is CHEQUE. With no such entry the first item is selected; if
    ''' several match, the last one wins because nChq is overwritten each time.
    ''' </summary>
    Private Sub LoadPayType()
        Dim nChq, n As Long
        nChq = 0
        n = 0

        ''Open Pay Type Table
        SysVar.TPayTypeTable.ActiveIndex = "PAYTYPE_PAYTYPE"
        SysVar.TPayTypeTable.First()

        Do Until SysVar.TPayTypeTable.EndOfTable

            ' n counts the items already added, so it is the index the current type will take in
            ' the list.
            If DBFOpen.GetStrData(SysVar.TPayTypeTable, "PayType").ToString.Trim.ToUpper = "CHEQUE" Then
                nChq = n
            End If

            CmbPayType.Items.Add(DBFOpen.GetStrData(SysVar.TPayTypeTable, "PayType").ToString)
            n = n + 1

            SysVar.TPayTypeTable.[Next]()
        Loop

        CmbPayType.SelectedIndex = nChq
        nChq = 0
        n = 0
    End Sub

    ''' <summary>
    ''' Builds the PAYBAL table behind the grid, and the column order matters. The grid handlers
    ''' address cells by position: 0 is the invoice number, 3 outstanding, 4 apply and 6 the payable
    ''' id. Inserting or reordering columns here shifts every DbGPay.Item index below.
    ''' </summary>
    Private Sub CreateInvTable()
        'datasource creation
        Dim col As DataColumn
        Dim InvTable As New DataTable("PAYBAL")

        col = New DataColumn
        col.DataType = System.Type.GetType("System.String")
        col.ColumnName = "INVOICENUM"
        ' The invoice number cannot be edited once a row is added; APPLY is the column users type
        ' into.
        col.ReadOnly = True
        col.Unique = False
        InvTable.Columns.Add(col)

        col = New DataColumn
        col.DataType = System.Type.GetType("System.DateTime")
        col.ColumnName = "INVDATE"
        col.ReadOnly = False
        col.Unique = False
        InvTable.Columns.Add(col)

        col = New DataColumn
        col.DataType = System.Type.GetType("System.Double")
        col.ColumnName = "TOTAL"
        col.ReadOnly = False
        col.Unique = False
        InvTable.Columns.Add(col)


        col = New DataColumn
        col.DataType = System.Type.GetType("System.Double")
        col.ColumnName = "OUTSTAND"
        col.ReadOnly = False
        col.Unique = False
        InvTable.Columns.Add(col)

        col = New DataColumn
        col.DataType = System.Type.GetType("System.Double")
        col.ColumnName = "APPLY"
        col.ReadOnly = False
        col.Unique = False
        InvTable.Columns.Add(col)

        col = New DataColumn
        col.DataType = System.Type.GetType("System.DateTime")
        col.ColumnName = "DUEDATE"
        col.ReadOnly = False
        col.Unique = False
        InvTable.Columns.Add(col)

        ' PAYID links a grid row back to its payable record and its payment details; posting and
        ' printing look invoices up by it.
        col = New DataColumn
        col.DataType = System.Type.GetType("System.Int64")
        col.ColumnName = "PAYID"
        col.ReadOnly = False
        col.Unique = False
        InvTable.Columns.Add(col)

        dsPay = New DataSet
        dsPay.Tables.Add(InvTable)
        col = Nothing
    End Sub

    ''' <summary>
    ''' Loads the grid with the vendor's DUE invoices and returns True only when at least one row
    ''' was added. Each balance is recomputed as the invoice total minus every payment detail with
    ''' the same PayId, not read from a stored outstanding field. Both running totals are reset so
    ''' that nToApply starts equal to the payment amount.
    ''' </summary>
    Private Function LoadData() As Boolean
        Dim dTotal, dOut, dAllOut As Double
        Dim sToApply As String
        Dim dInvDate, dDueDate, dDue As Date
        Dim PayId, nRow As Long
        Dim lDue, lContinue As Boolean
        Dim rowInv As DataRow
        Dim sInvNum, sStatus As String

        ' Status is matched as a four-character value with a trailing space, both in the index
        ' search and in the loop test below.
        sStatus = "DUE "

        LoadData = False
        ' With an empty due-date picker no date filter applies; otherwise invoices due after the
        ' picked date are left out.
        If C1DDueDate.ValueIsDbNull = True Then
            lDue = False
        Else
            lDue = True
            dDue = C1DDueDate.Value
        End If

        nApplied = 0.0
        nToApply = 0.0
        cVendCode = txtVendor.Text.ToString.Trim.ToUpper
        ' Pads the key to 20 characters so it matches the stored vendor field: "ABC" becomes "ABC"
        ' followed by 17 spaces. An empty code stays empty.
        If cVendCode.ToString.Trim.Length > 0 Then
            If cVendCode.ToString.Trim.Length < 20 Then
                cVendCode = cVendCode.ToString.Trim & Space(20 - cVendCode.ToString.Trim.Length)
            End If
        End If

        nRow = 0
        ' sToApply becomes the cent-formatted text of zero. Rows whose outstanding formats to the
        ' same text are treated as settled and skipped.
        sToApply = Str(nApplied)
        sToApply = SysFunc.CheckCents(sToApply.ToString)
        ' Clears earlier rows so a second Distribute does not stack invoices on top of the
        ' previous load.
        dsPay.Clear()

        ''Open Inv Master Table
        SysVar.TPayableTable.ActiveIndex = "PAYABLE_VENDOR"
        ' Positions on the first payable for this vendor with DUE status in PAYABLE_VENDOR order.
        ' The loop then walks forward while vendor and status still match and the table has not
        ' ended.
        If SysVar.TPayableTable.Find("VENDOR:" & SysFunc.PrepareStr(cVendCode.ToString) & _
                                     ";STATUS:" & SysFunc.PrepareStr(sStatus.ToString), "PAYABLE_VENDOR", True, False) = True Then
            Do While DBFOpen.GetStrData(SysVar.TPayableTable, "Vendor").ToString = cVendCode.ToString _
            And DBFOpen.GetStrData(SysVar.TPayableTable, "Status").ToString = "DUE " _
            And SysVar.TPayableTable.EndOfTable = False

                lContinue = True

                ' dDueDate is assigned only when the field has a value. Every later use of it is
                ' guarded by the same IsNull test, so a date left over from an earlier invoice is
                ' not read.
                If SysVar.TPayableTable.Get("DueDate").IsNull = False Then
                    dDueDate = SysVar.TPayableTable.Get("DueDate").Value
                End If

                ' Invoices with no due date are always kept, even when a date filter is active.
                If lDue = True Then
                    If SysVar.TPayableTable.Get("DueDate").IsNull = False Then
                        If dDueDate.Date > dDue.Date Then
                            lContinue = False
                        End If
                    End If
                End If

                If lContinue = True Then
                    dOut = 0.0
                    dTotal = 0.0
                    ' Default invoice date, used when the record has none.
                    dInvDate = Date.Now.Date

                    PayId = DBFOpen.GetInt64Data(SysVar.TPayableTable, "PayId")

                    dTotal = DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total")
                    sInvNum = DBFOpen.GetStrData(SysVar.TPayableTable, "InvoiceNum").ToString
                    dOut = dTotal

                    If SysVar.TPayableTable.Get("InvDate").IsNull = False Then
                        dInvDate = SysVar.TPayableTable.Get("InvDate").Value
                    End If


                    ' Subtracts every payment detail already posted for this invoice, rounding to
                    ' cents after each step. Example: a total of 250.00 with details of 100.00 and
                    ' 60.50 leaves 89.50.
                    SysVar.TPayDetTable.ActiveIndex = "PAYDET_PAYID"
                    If SysVar.TPayDetTable.Find("PAYID:" & PayId, "PAYDET_PAYID", False, False) = True Then
                        Do While DBFOpen.GetInt64Data(SysVar.TPayDetTable, "PayId") = PayId And _
                        SysVar.TPayDetTable.EndOfTable = False
                            dOut = dOut - DBFOpen.GetDoubleData(SysVar.TPayDetTable, "Amount")
                            dOut = Math.Round(dOut, 2)
                            SysVar.TPayDetTable.[Next]()
                        Loop
                    End If

                    ' The vendor total is accumulated before the small-balance snapping below, so
                    ' small residues still count toward the label.
                    dAllOut = dAllOut + dOut
                    ' Residues up to one cent above zero, or down to ten cents below zero, are
                    ' treated as zero so they are not offered for payment. Example: -0.05 becomes
                    ' 0 and the row is skipped, while -0.25 stays as a credit row.
                    If dOut > 0.0 And dOut <= 0.01 Then
                        dOut = 0.0
                    End If
                    If dOut < 0 And dOut >= -0.1 Then
                        dOut = 0.0
                    End If

                    ' Compares the cent-formatted texts rather than the doubles, so a balance that
                    ' rounds to zero is dropped even if the raw value is not exactly zero.
                    If String.Equals(SysFunc.CheckCents(Str(dOut).ToString).ToString, sToApply.ToString) = False Then
                        rowInv = dsPay.Tables("PAYBAL").NewRow()
                        rowInv("INVOICENUM") = sInvNum.ToString
                        rowInv("INVDATE") = dInvDate
                        rowInv("TOTAL") = dTotal
                        rowInv("OUTSTAND") = dOut
                        rowInv("APPLY") = 0.0
                        rowInv("PAYID") = PayId

                        ' DUEDATE stays DBNull for invoices without a due date.
                        If SysVar.TPayableTable.Get("DueDate").IsNull = False Then
                            rowInv("DUEDATE") = dDueDate.Date
                        End If

                        dsPay.Tables("PAYBAL").Rows.Add(rowInv)
                        nRow = nRow + 1
                    End If
                End If

                SysVar.TPayableTable.[Next]()
            Loop
        End If

        ' The labels are refreshed from this load, and the whole payment amount becomes the amount
        ' left to apply.
        LblOwe.Text = "Total Outstanding: " & Format(dAllOut, "$###,###,##0.00")
        lblApply.Text = Format((C1NAmount.Value), "$###,###,##0.00")
        nToApply = C1NAmount.Value
        nApplied = 0.0
        lblApplied.Text = "$0.00"

        ' Rebinding after each load keeps the grid on the same PAYBAL table that the handlers read
        ' and write by column position.
        DbGPay.SetDataBinding(dsPay, "PAYBAL", True)
        DbGPay.Refresh()

        ' With nothing to pay, the form returns to the same state the Cancel button produces. The
        ' payment amount is zeroed, so Distribute needs a new amount.
        If nRow = 0 Then
            MsgBox("No Outstanding Invoices from Vendor Selected", MsgBoxStyle.OkOnly, "Check for Outstanding Payable Invoices")
            C1NAmount.Value = 0

            dsPay.Clear()
            DbGPay.Refresh()

            LblOwe.Text = "Total Outstanding: "
            lblApply.Text = "$0.00"
            nToApply = 0.0
            nApplied = 0.0
            lblApplied.Text = "$0.00"
            lblVendor.ResetText()
            CmbPayType.Focus()
        Else
            LoadData = True
        End If

        dTotal = Nothing
        dOut = Nothing
        dAllOut = Nothing
        sToApply = Nothing
        dInvDate = Nothing
        dDueDate = Nothing
        dDue = Nothing
        PayId = Nothing
        nRow = Nothing

        lDue = Nothing
        lContinue = Nothing
        rowInv = Nothing
        sInvNum = Nothing
        sStatus = Nothing
    End Function

    ''' <summary>
    ''' True puts the form in entry mode, where vendor, due date, amount and Distribute are
    ''' editable. False switches to apply mode, where only the grid and the pay, post, cancel and
    ''' cheque buttons work, so vendor and amount stay fixed while money is applied.
    ''' </summary>
    Private Sub EnableDisAble(ByVal lAble As Boolean)
        'Enable Disable Controls
        txtVendor.Enabled = lAble
        C1DDueDate.Enabled = lAble
        C1NAmount.Enabled = lAble

        btnPost.Enabled = Not lAble
        btnCancel.Enabled = Not lAble
        btnPayOne.Enabled = Not lAble
        btnPayAll.Enabled = Not lAble
        btnCheque.Enabled = Not lAble
        DbGPay.Enabled = Not lAble

        btnDistribute.Enabled = lAble
    End Sub

    ''' <summary>
    ''' Releases the grid's data set and the print document when the form closes.
    ''' </summary>
    Private Sub APPay_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        dsPay.Dispose()
        Pdoc.Dispose()
        GC.Collect()
    End Sub


    ''' <summary>
    ''' Sets defaults and builds the pay-type list and the grid table. CreateInvTable must run here
    ''' because every later handler clears or binds dsPay.
    ''' </summary>
    Private Sub APPay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        cVendCode = ""
        nApplied = 0.0
        nToApply = 0.0

        ToolTip.SetToolTip(txtVendor, "Enter Vendor Code Payment for. Press F5 or Double Click to Search")
        ToolTip.SetToolTip(CmbPayType, "Select Type of Payment")
        ToolTip.SetToolTip(txtNotes, "Enter comments regarding this payment")

        ToolTip.SetToolTip(C1DCheqDate, "Enter Date on the Cheque")
        ToolTip.SetToolTip(txtCheqNo, "Enter Cheque or Payment reference #")
        ToolTip.SetToolTip(C1DPayDate, "Enter Payment Date")
        ToolTip.SetToolTip(C1DDueDate, "Enter Due Date. Outstanding Payable Invoices Due on or before this date will be selected.")
        ToolTip.SetToolTip(C1NAmount, "Enter Payment Amount")

        ToolTip.SetToolTip(btnPayOne, "Apply Payment / Remove Payment on Selected outstanding Payable Invoice")
        ToolTip.SetToolTip(btnPayAll, "Distribute Payment to all Payables outstanding Balances from the oldest")
        ToolTip.SetToolTip(btnCancel, "Cancel this Vendor Payment and restart a new one")
        ToolTip.SetToolTip(btnPost, "Save and Post Payment entered")
        ToolTip.SetToolTip(btnDistribute, "Distribute Payment ($$) on outstanding Payable Invoices")
        ToolTip.SetToolTip(BtnExit, "Close and Exit A/P Payables Payment screen")

        ToolTip.SetToolTip(DbGPay, "Outstanding Payable Balances.  Enter Partial payment manually in Apply Column. Press Enter to Apply Payment.")

        ' Forces upper case so the typed vendor code and cheque number match the upper-cased keys
        ' and stored values.
        txtVendor.CharacterCasing = CharacterCasing.Upper
        txtCheqNo.CharacterCasing = CharacterCasing.Upper

        C1NAmount.Value = 0
        C1DCheqDate.Value = Date.Now.Date
        C1DPayDate.Value = Date.Now.Date
        ' The due-date filter starts at today, so by default only invoices due on or before today
        ' are loaded.
        C1DDueDate.Value = Date.Now.Date
        EnableDisAble(True)

        LoadPayType()
        CreateInvTable()
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Turns Enter into Tab so that Enter moves to the next field.
    ''' </summary>
    Private Sub APPay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Abandons the current payment without writing anything. It restores entry mode, empties the
    ''' grid and resets both running totals.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        EnableDisAble(True)

        C1NAmount.Value = 0

        dsPay.Clear()
        DbGPay.Refresh()

        LblOwe.Text = "Total Outstanding: "
        lblApply.Text = "$0.00"
        nToApply = 0.0
        nApplied = 0.0
        lblApplied.Text = "$0.00"
        lblVendor.ResetText()
        txtVendor.Focus()
    End Sub

    ''' <summary>
    ''' Loads outstanding invoices only for a positive payment amount. The form enters apply mode
    ''' only when LoadData found rows; otherwise it stays in entry mode.
    ''' </summary>
    Private Sub btnDistribute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDistribute.Click
        If C1NAmount.Value > 0 Then
            LblOwe.Text = "Total Outstanding:"
            lblApplied.ResetText()
            lblApply.ResetText()
            If LoadData() = True Then
                EnableDisAble(False)
            Else
                EnableDisAble(True)
            End If

        Else
            MsgBox("Please Enter Amount to Apply (Distribute)", MsgBoxStyle.Critical, "Distribute Payable Payment")
        End If
    End Sub


    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Spreads the payment over the grid rows in display order. Every apply cell is zeroed first;
    ''' then each row takes its full outstanding while enough remains, and the first row that cannot
    ''' be covered takes the remainder. Example: 500.00 over outstanding amounts of 200, 250 and 100
    ''' applies 200, 250 and 50 and leaves 0 to apply.
    ''' </summary>
    Private Sub btnPayAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPayAll.Click
        Dim nnRows, n As Integer
        Dim dnAmt As Double

        ' Row count of the first split. After the decrement below it holds the last index, so -1
        ' means an empty grid.
        nnRows = DbGPay.Splits.Item(0).Rows.Count
        n = 0
        dnAmt = 0.0

        nnRows = nnRows - 1
        If nnRows >= 0 And C1NAmount.Value > 0 Then
            For n = 0 To nnRows
                ' Column 4 is APPLY; zeroing every row first discards any manual amounts before
                ' redistributing.
                DbGPay.Item(n, 4) = 0
                DbGPay.Update()
            Next

            lblApply.Text = Format((C1NAmount.Value), "$###,###,##0.00")
            nToApply = C1NAmount.Value
            nApplied = 0.0
            lblApplied.Text = "$0.00"

            For n = 0 To nnRows
                dnAmt = DbGPay.Item(n, 3)
                ' A credit row (negative outstanding) always passes this test and raises nToApply,
                ' so later rows can absorb the credit.
                If dnAmt <= nToApply Then
                    DbGPay.Item(n, 4) = dnAmt
                    nToApply = nToApply - dnAmt
                    nApplied = nApplied + dnAmt
                    DbGPay.Update()
                Else
                    DbGPay.Item(n, 4) = nToApply
                    nApplied = nApplied + nToApply
                    nToApply = 0.0
                    DbGPay.Update()
                    Exit For
                End If

                ' Stops once the money is used up, leaving later rows at zero.
                If nToApply = 0.0 Then
                    Exit For
                End If
            Next

            ' Rounds to cents because repeated double arithmetic can leave tiny fractions that
            ' would show in the labels and the post check.
            nToApply = Math.Round(nToApply, 2)
            nApplied = Math.Round(nApplied, 2)

            lblApply.Text = Format((nToApply), "$###,###,##0.00")
            lblApply.Refresh()
            lblApplied.Text = Format((nApplied), "$###,###,##0.00")
            lblApplied.Refresh()
        End If

        nnRows = 0
        n = 0
        dnAmt = 0.0
    End Sub

    ''' <summary>
    ''' Toggles the selected row. An empty apply cell receives the lesser of its outstanding and the
    ''' amount still to apply; a non-zero cell is cleared and its amount returned to nToApply.
    ''' Example: with 40.00 left and 75.00 outstanding the row gets 40.00 and nothing is left, and
    ''' pressing again gives the 40.00 back.
    ''' </summary>
    Private Sub btnPayOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPayOne.Click
        Dim dnAmt As Double

        If C1NAmount.Value > 0 Then
            ' Bookmark is the current grid row; a negative value means no row is selected.
            If DbGPay.Bookmark >= 0 Then
                dnAmt = DbGPay.Item(DbGPay.Bookmark, 3)
                If CDbl(DbGPay.Item(DbGPay.Bookmark, 4)) = 0.0 Then
                    If dnAmt <= nToApply Then
                        DbGPay.Item(DbGPay.Bookmark, 4) = dnAmt
                        nToApply = nToApply - dnAmt
                        nApplied = nApplied + dnAmt
                        DbGPay.Update()
                    Else
                        DbGPay.Item(DbGPay.Bookmark, 4) = nToApply
                        nApplied = nApplied + nToApply
                        nToApply = 0.0
                        DbGPay.Update()
                    End If
                Else
                    dnAmt = DbGPay.Item(DbGPay.Bookmark, 4)
                    DbGPay.Item(DbGPay.Bookmark, 4) = 0
                    nToApply = nToApply + dnAmt
                    nApplied = nApplied - dnAmt
                    DbGPay.Update()
                End If

                dnAmt = 0.0
            End If

            nToApply = Math.Round(nToApply, 2)
            nApplied = Math.Round(nApplied, 2)

            lblApply.Text = Format((nToApply), "$###,###,##0.00")
            lblApply.Refresh()
            lblApplied.Text = Format((nApplied), "$###,###,##0.00")
            lblApplied.Refresh()
            ' Returns focus to the grid so the user can move to the next row.
            DbGPay.Focus()
        Else
            MsgBox("No Payment Amount entered! Please Enter amount of Payment", MsgBoxStyle.Critical, "Total Payment Amount")
        End If
    End Sub

    ''' <summary>
    ''' Posts the payment. It re-derives the applied total from the grid instead of trusting the
    ''' running fields and refuses unless that total matches the payment amount to the cent. After
    ''' confirmation it locks every paid invoice, then writes the cash record, the detail records
    ''' and the invoice balance updates, all under one transaction id.
    ''' </summary>
    Private Sub btnPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPost.Click
        Dim nnRows, n As Integer
        Dim dnAmt, dnAmtPaid As Double
        Dim sAmt, sAmtP As String

        nnRows = DbGPay.Splits.Item(0).Rows.Count
        n = 0
        dnAmt = 0.0
        nnRows = nnRows - 1

        If nnRows >= 0 And C1NAmount.Value > 0 Then
            For n = 0 To nnRows
                ' Rounding after each addition keeps the sum at cents so floating-point residue
                ' does not upset the comparison below.
                dnAmt = dnAmt + DbGPay.Item(n, 4)
                dnAmt = Math.Round(dnAmt, 2)
            Next

            ' The labels are corrected from the recomputed sum first, so the user sees the real
            ' difference when posting is refused.
            nToApply = C1NAmount.Value - dnAmt
            nApplied = dnAmt
            lblApply.Text = Format((nToApply), "$###,###,##0.00")
            lblApply.Refresh()
            lblApplied.Text = Format((nApplied), "$###,###,##0.00")
            lblApplied.Refresh()

            sAmtP = Str(dnAmt)
            sAmt = Str(C1NAmount.Value)

            sAmtP = SysFunc.CheckCents(sAmtP.ToString)
            sAmt = SysFunc.CheckCents(sAmt.ToString)

            ' Example: a payment of 500.00 with 499.99 applied formats differently and is
            ' rejected; only an exact cent match is posted.
            If String.Equals(sAmtP.ToString, sAmt.ToString) = False Then
                MsgBox("Can NOT Post - Payment and distribution amount do not Balance", MsgBoxStyle.Critical, "Payment and Amount distrubuted Validation")
                Exit Sub
            End If

            If MsgBox("Post Payable Payment Entered?", MsgBoxStyle.YesNo, "Post Payable Payment") = MsgBoxResult.No Then
                Exit Sub
            End If

            ' Every invoice paid is locked before anything is written, so a payment is posted whole.
            Dim cPaid As New List(Of String)
            For n = 0 To nnRows
                ' Lock keys use the PAYID from column 6 of each row with a non-zero apply amount.
                ' If the locking fails, nothing is written.
                If DbGPay.Item(n, 4) <> 0.0 Then cPaid.Add("PAYID:" & Val(DbGPay.Item(n, 6)))
            Next
            If DBFOpen.LockRows(SysVar.TPayableTable, "PAYABLE_PAYID", cPaid, "Payable Invoice Record") = False Then Exit Sub

            Cursor.Current = Cursors.WaitCursor
            Dim lPostRecord As Boolean

            Dim lTransId As Long
            lPostRecord = True
            ' One transaction number ties the cash header to all the detail rows written below.
            lTransId = SysFunc.ReturnPayTransId()

            ' The loop body runs exactly once, since the flag is cleared at its end.
            Do While lPostRecord = True
                ' The cash header holds the full payment amount and the header fields; the vendor
                ' key is stored trimmed, not padded.
                SysVar.TPayCashTable.Insert()
                SysVar.TPayCashTable.PutString("Vendor", cVendCode.ToString.Trim.ToUpper)

                ' An empty payment or cheque date falls back to today.
                If C1DPayDate.ValueIsDbNull = False Then
                    SysVar.TPayCashTable.PutDateTime("PayDate", C1DPayDate.Value)
                Else
                    SysVar.TPayCashTable.PutDateTime("PayDate", Date.Now.Date)
                End If

                If C1DCheqDate.ValueIsDbNull = False Then
                    SysVar.TPayCashTable.PutDateTime("CheqDate", C1DCheqDate.Value)
                Else
                    SysVar.TPayCashTable.PutDateTime("CheqDate", Date.Now.Date)
                End If

                SysVar.TPayCashTable.PutString("PayType", CmbPayType.Text.ToString.ToUpper)
                SysVar.TPayCashTable.PutInt64("PayTrans", lTransId)
                SysVar.TPayCashTable.PutString("CheqNo", txtCheqNo.Text.ToString.Trim.ToUpper)
                SysVar.TPayCashTable.PutString("Notes", txtNotes.Text.ToString.Trim)
                SysVar.TPayCashTable.PutDouble("Amount", C1NAmount.Value)

                SysVar.TPayCashTable.Post()
                SysVar.TPayCashTable.Unlock(SysVar.TPayCashTable.CurrentRow.RowId)

                ' One detail row is written for each grid row with a non-zero apply amount; rows
                ' left at zero produce no record.
                For n = 0 To nnRows
                    dnAmt = DbGPay.Item(n, 4)
                    If dnAmt <> 0.0 Then

                        dnAmtPaid = dnAmt

                        SysVar.TPayDetTable.Insert()
                        SysVar.TPayDetTable.PutInt64("PayTrans", lTransId)

                        If C1DPayDate.ValueIsDbNull = False Then
                            SysVar.TPayDetTable.PutDateTime("PayDate", C1DPayDate.Value)
                        Else
                            SysVar.TPayDetTable.PutDateTime("PayDate", Date.Now.Date)
                        End If

                        SysVar.TPayDetTable.PutInt64("PayId", DbGPay.Item(n, 6))
                        SysVar.TPayDetTable.PutString("InvoiceNum", DbGPay.Item(n, 0))
                        SysVar.TPayDetTable.PutDouble("Amount", dnAmt)
                        SysVar.TPayDetTable.PutString("Notes", txtNotes.Text.ToString.Trim)

                        'Post Update
                        SysVar.TPayDetTable.Post()
                        SysVar.TPayDetTable.Unlock(SysVar.TPayDetTable.CurrentRow.RowId)

                        ' Adds this payment to the invoice's Amt_Paid. Once the paid total reaches
                        ' the invoice total, it is stored as the total, the outstanding is set to
                        ' zero and the status becomes PAID, which keeps the invoice out of later
                        ' DUE searches. Example: total 300.00, already paid 100.00, paying 150.00
                        ' gives Amt_Paid 250.00 and outstanding 50.00.
                        If SysVar.TPayableTable.Find("PAYID:" & Val(DbGPay.Item(n, 6)), "PAYABLE_PAYID", False, False) = True Then
                            If DBFOpen.LockRecord(SysVar.TPayableTable, "Payable Invoice Record") = True Then

                                dnAmtPaid = dnAmtPaid + DBFOpen.GetDoubleData(SysVar.TPayableTable, "Amt_Paid")
                                dnAmtPaid = Math.Round(dnAmtPaid, 2)
                                SysVar.TPayableTable.PutDouble("Amt_Paid", dnAmtPaid)
                                If dnAmtPaid >= DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total") Then
                                    dnAmtPaid = DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total")
                                    SysVar.TPayableTable.PutDouble("Amt_Paid", dnAmtPaid)
                                    SysVar.TPayableTable.PutDouble("OutSTand", 0)
                                    SysVar.TPayableTable.PutString("Status", "PAID")
                                Else
                                    ' dnAmtPaid is reused here to hold the remaining balance,
                                    ' total minus paid.
                                    dnAmtPaid = DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total") - dnAmtPaid
                                    SysVar.TPayableTable.PutDouble("OutStand", dnAmtPaid)
                                End If

                                'Post Updates Master Table
                                SysVar.TPayableTable.Post()
                                SysVar.TPayableTable.Unlock(SysVar.TPayableTable.CurrentRow.RowId)
                            End If
                        End If

                    End If
                Next

                lPostRecord = False
            Loop

            Cursor.Current = Cursors.Default
            ' After posting, the form returns to entry mode with an empty grid so the next payment
            ' starts fresh.
            EnableDisAble(True)

            C1NAmount.Value = 0

            dsPay.Clear()
            DbGPay.Refresh()

            LblOwe.Text = "Total Outstanding: "
            lblApply.Text = "$0.00"
            nToApply = 0.0
            nApplied = 0.0
            lblApplied.Text = "$0.00"
            lblVendor.ResetText()
            txtVendor.Focus()

        End If

        nnRows = Nothing
        n = Nothing
        dnAmt = Nothing
        dnAmtPaid = Nothing
        sAmt = Nothing

    End Sub

    ''' <summary>
    ''' Same toggle as the pay-one button, triggered by double-clicking a grid row; unlike the
    ''' button, it does not move focus afterwards.
    ''' </summary>
    Private Sub DbGPay_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGPay.DoubleClick
        Dim dnAmt As Double

        If C1NAmount.Value > 0 Then
            If DbGPay.Bookmark >= 0 Then
                dnAmt = DbGPay.Item(DbGPay.Bookmark, 3)
                If CDbl(DbGPay.Item(DbGPay.Bookmark, 4)) = 0.0 Then
                    If dnAmt <= nToApply Then
                        DbGPay.Item(DbGPay.Bookmark, 4) = dnAmt
                        nToApply = nToApply - dnAmt
                        nApplied = nApplied + dnAmt
                        DbGPay.Update()
                    Else
                        DbGPay.Item(DbGPay.Bookmark, 4) = nToApply
                        nApplied = nApplied + nToApply
                        nToApply = 0.0
                        DbGPay.Update()
                    End If
                Else
                    dnAmt = DbGPay.Item(DbGPay.Bookmark, 4)
                    DbGPay.Item(DbGPay.Bookmark, 4) = 0
                    nToApply = nToApply + dnAmt
                    nApplied = nApplied - dnAmt
                    DbGPay.Update()
                End If

                dnAmt = 0.0
            End If

            nToApply = Math.Round(nToApply, 2)
            nApplied = Math.Round(nApplied, 2)

            lblApply.Text = Format((nToApply), "$###,###,##0.00")
            lblApply.Refresh()
            lblApplied.Text = Format((nApplied), "$###,###,##0.00")
            lblApplied.Refresh()
        Else
            MsgBox("No Payment Amount entered! Please Enter amount of Payment", MsgBoxStyle.Critical, "Total Payable Payment Amount")
        End If
    End Sub

    ''' <summary>
    ''' Checks a typed apply amount before the grid accepts it, and moves the difference between the
    ''' old value (e.OldValue) and the new one through the running totals. A rejected entry sets
    ''' e.Cancel and leaves the totals untouched. With no payment amount, every edit is rejected.
    ''' </summary>
    Private Sub DbGPay_BeforeColUpdate(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.BeforeColUpdateEventArgs) Handles DbGPay.BeforeColUpdate
        Dim dnAmt, dRowAmt As Double
        dnAmt = e.OldValue

        If C1NAmount.Value > 0 Then
            If DbGPay.Bookmark >= 0 Then
                dRowAmt = DbGPay.Item(DbGPay.Bookmark, 3)
                Dim cAmt As Double
                cAmt = e.Column.DataColumn.Value
                ' Typing zero releases the old amount back to nToApply.
                If cAmt = 0 Then
                    nToApply = nToApply + dnAmt
                    nApplied = nApplied - dnAmt
                ElseIf cAmt < 0 And dRowAmt < 0 Then
                    If cAmt < dRowAmt Then
                        MsgBox("Amount Entered greater then Amount Outstanding!", MsgBoxStyle.Critical, "Amount Entered Validation")
                        e.Cancel = True
                    ElseIf cAmt > nToApply + dnAmt Then
                        MsgBox("Amount Entered greater then Amount left to apply!", MsgBoxStyle.Critical, "Amount Entered Validation")
                        e.Cancel = True
                    Else
                        nToApply = nToApply - cAmt + dnAmt
                        nApplied = nApplied + cAmt - dnAmt
                    End If
                ElseIf cAmt > dRowAmt Then
                    MsgBox("Amount Entered greater then Amount Outstanding!", MsgBoxStyle.Critical, "Amount Entered Validation")
                    e.Cancel = True
                ElseIf cAmt > nToApply + dnAmt Then
                    MsgBox("Amount Entered greater then Amount left to apply!", MsgBoxStyle.Critical, "Amount Entered Validation")
                    e.Cancel = True
                Else
                    nToApply = nToApply - cAmt + dnAmt
                    nApplied = nApplied + cAmt - dnAmt
                End If

                cAmt = 0.0
                dRowAmt = 0.0
            End If

            nToApply = Math.Round(nToApply, 2)
            nApplied = Math.Round(nApplied, 2)

            lblApply.Text = Format((nToApply), "$###,###,##0.00")
            lblApply.Refresh()
            lblApplied.Text = Format((nApplied), "$###,###,##0.00")
            lblApplied.Refresh()
        Else
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Double-click and F5 (below) both open the vendor lookup.
    ''' </summary>
    Private Sub txtVendor_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.DoubleClick
        LookVendor()
    End Sub

    Private Sub txtVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyDown
        ' Marks the key handled so F5 is not processed further by the text box.
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookVendor()
        End If
    End Sub

    ''' <summary>
    ''' Accepts only codes present in the vendor table. The entry is padded to 20 characters and
    ''' searched in VENDOR_VENDOR: on success the vendor name is shown and the outstanding total
    ''' recalculated, and on failure the box is cleared. cVendCode is blanked first, so it holds a
    ''' value only after a successful lookup.
    ''' </summary>
    Private Sub txtVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor.Validating
        Dim cVendor As String

        cVendor = txtVendor.Text.ToString.Trim.ToUpper
        cVendCode = ""

        If cVendor.ToString.Trim.Length > 0 Then
            If cVendor.ToString.Length < 20 Then
                cVendor = SysFunc.FillInSpace(cVendor.ToString, 20)
            End If

            If SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(cVendor.ToString), "VENDOR_VENDOR", False, False) = False Then
                MsgBox("Vendor Code NOT on file!", MsgBoxStyle.Critical, "Vendor Code Validation")
                txtVendor.Clear()
            Else
                cVendCode = cVendor.ToString
                lblVendor.Text = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim
                CheckPayOut()
            End If
        Else
            MsgBox("Blank Vendor Code. Enter valid Vendor Code", MsgBoxStyle.Critical, "Vendor Code Validation")
        End If

        cVendor = Nothing
    End Sub

    ''' <summary>
    ''' Shows the vendor's total outstanding over DUE invoices within the due-date filter. It uses
    ''' the same scan and per-invoice arithmetic as LoadData, but skips the small-balance snapping
    ''' and does not fill the grid.
    ''' </summary>
    Private Sub CheckPayOut()
        Dim dTotal, dAllOut As Double
        Dim dDueDate, dDue As Date
        Dim PayId As Long
        Dim lDue, lContinue As Boolean
        Dim sStatus As String

        sStatus = "DUE "
        dAllOut = 0.0

        lContinue = True
        lDue = True
        If C1DDueDate.ValueIsDbNull = True Then
            lDue = False
        Else
            lDue = True
            dDue = C1DDueDate.Value
        End If

        ' Rebuilds the padded key from the text box rather than using the value validation just
        ' stored.
        cVendCode = txtVendor.Text.ToString.Trim.ToUpper
        If cVendCode.ToString.Trim.Length > 0 Then
            If cVendCode.ToString.Trim.Length < 20 Then
                cVendCode = cVendCode.ToString.Trim & Space(20 - cVendCode.ToString.Length)
            End If
        End If

        ''Open Inv Master Table
        SysVar.TPayableTable.ActiveIndex = "PAYABLE_VENDOR"
        If SysVar.TPayableTable.Find("VENDOR:" & SysFunc.PrepareStr(cVendCode.ToString) & _
                                     ";STATUS:" & SysFunc.PrepareStr(sStatus.ToString), "PAYABLE_VENDOR", True, False) = True Then
            Do While DBFOpen.GetStrData(SysVar.TPayableTable, "Vendor") = cVendCode.ToString _
            And DBFOpen.GetStrData(SysVar.TPayableTable, "Status") = "DUE " _
            And SysVar.TPayableTable.EndOfTable = False

                lContinue = True

                If SysVar.TPayableTable.Get("DueDate").IsNull = False Then
                    dDueDate = SysVar.TPayableTable.Get("DueDate").Value
                End If

                If lDue = True Then
                    If SysVar.TPayableTable.Get("DueDate").IsNull = False Then
                        If dDueDate.Date > dDue.Date Then
                            lContinue = False
                        End If
                    End If
                End If

                If lContinue = True Then
                    dTotal = 0.0
                    PayId = DBFOpen.GetInt64Data(SysVar.TPayableTable, "PayId")

                    dTotal = DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total")

                    SysVar.TPayDetTable.ActiveIndex = "PAYDET_PAYID"
                    ' Subtracts every posted detail amount for this invoice, rounding after each
                    ' step.
                    If SysVar.TPayDetTable.Find("PAYID:" & PayId, "PAYDET_PAYID", False, False) = True Then
                        Do While DBFOpen.GetInt64Data(SysVar.TPayDetTable, "PayId") = PayId And _
                        SysVar.TPayDetTable.EndOfTable = False
                            dTotal = dTotal - DBFOpen.GetDoubleData(SysVar.TPayDetTable, "Amount")
                            dTotal = Math.Round(dTotal, 2)
                            SysVar.TPayDetTable.[Next]()
                        Loop
                    End If

                    dAllOut = dAllOut + dTotal
                End If

                SysVar.TPayableTable.[Next]()
            Loop
        End If

        LblOwe.Text = "Total Outstanding: " & Format(dAllOut, "$###,###,##0.00")
        LblOwe.Refresh()

        dTotal = Nothing
        dAllOut = Nothing
        dDueDate = Nothing
        dDue = Nothing
        PayId = Nothing
        lDue = Nothing
        lContinue = Nothing
        sStatus = Nothing

    End Sub

    ''' <summary>
    ''' Builds the remittance stubs printed under the cheque: two identical tables, each listing
    ''' every invoice with a non-zero apply amount in two side-by-side column sets. Invoice number
    ''' and date are read again from the payable record by PAYID, so an invoice whose record is not
    ''' found is left off the stub.
    ''' </summary>
    Private Sub PrintCheqDetail()
        Dim t, t2 As RenderTable
        Dim n, r As Integer
        Dim pMoney As Double
        Dim lCol As Boolean
        Dim sName As String
        sName = ""

        t = New RenderTable(Pdoc)
        t.CellStyle.Padding.All = "1mm"
        t.Style.FontSize = 9
        t.RowGroups(0, 6).Header = CType(1, TableHeaderEnum)
        t.Rows(0).Style.TextColor = Color.Black
        t.Rows(0).Style.BackColor = Color.LightGray

        t.Style.GridLines.All = LineDef.Default
        t.Style.GridLines.Horz = LineDef.Default
        t.Style.GridLines.Vert = LineDef.Default

        ' Six headings, because each table row carries two invoices of three columns each.
        t.Cells(0, 0).Text = "REFERENCE #"
        t.Cells(0, 1).Text = "INVOICE DATE"
        t.Cells(0, 2).Text = "AMOUNT PAID"
        t.Cells(0, 3).Text = "REFERENCE #"
        t.Cells(0, 4).Text = "INVOICE DATE"
        t.Cells(0, 5).Text = "AMOUNT PAID"

        ' The amount columns get their own sizing and alignment so the money lines up.
        t.Cols(2).SizingMode = CType(2, TableSizingModeEnum)
        t.Cols(2).Style.TextAlignHorz = CType(2, AlignHorzEnum)
        t.Cols(5).SizingMode = CType(2, TableSizingModeEnum)
        t.Cols(5).Style.TextAlignHorz = CType(2, AlignHorzEnum)
        t.Rows(0).Style.FontBold = True

        n = 0
        r = 1
        pMoney = 0.0
        lCol = False
        sName = ""

        Dim nnRows As Integer
        nnRows = DbGPay.Splits.Item(0).Rows.Count
        nnRows = nnRows - 1

        If C1DCheqDate.ValueIsDbNull = False Then
            sName = "Cheque Date: " & Format(C1DCheqDate.Value, "MMM dd, yyyy")
        End If

        ' Row 1 spans all six columns and holds the vendor name, the cheque amount and, when
        ' present, the cheque date.
        t.Cells(r, 0).SpanCols = 6
        t.Cells(r, 0).Text = SysFunc.GetVendorName(cVendCode.ToString).ToString.Trim & _
        "      Cheque Amount: " & Format(C1NAmount.Value, "$###,###,##0.00") & _
        "      " & sName.ToString.Trim

        r = r + 1
        For n = 0 To nnRows
            pMoney = DbGPay.Item(n, 4)

            If pMoney <> 0.0 Then
                If SysVar.TPayableTable.Find("PAYID:" & Val(DbGPay.Item(n, 6)), "PAYABLE_PAYID", False, False) = True Then

                    ' lCol alternates between the left and right halves, and the row advances only
                    ' after the right half is filled. Example: three paid invoices fill row 2 left
                    ' and right, then row 3 left only.
                    If lCol = False Then
                        t.Cells(r, 0).Text = DBFOpen.GetStrData(SysVar.TPayableTable, "InvoiceNum").ToString.Trim
                        If SysVar.TPayableTable.Get("InvDate").IsNull = False Then
                            t.Cells(r, 1).Text = Format(SysVar.TPayableTable.Get("InvDate").Value, "MMM dd, yyyy")
                        End If
                        t.Cells(r, 2).Text = Format(pMoney, "$###,###,##0.00")
                        lCol = True
                    Else
                        t.Cells(r, 3).Text = DBFOpen.GetStrData(SysVar.TPayableTable, "InvoiceNum").ToString.Trim
                        If SysVar.TPayableTable.Get("InvDate").IsNull = False Then
                            t.Cells(r, 4).Text = Format(SysVar.TPayableTable.Get("InvDate").Value, "MMM dd, yyyy")
                        End If
                        t.Cells(r, 5).Text = Format(pMoney, "$###,###,##0.00")
                        r = r + 1
                        lCol = False
                    End If
                End If
            End If

        Next

        'SECOND DUPLICATE CHEQUE
        t2 = New RenderTable(Pdoc)
        t2.CellStyle.Padding.All = "1mm"
        t2.Style.FontSize = 9
        t2.RowGroups(0, 6).Header = CType(1, TableHeaderEnum)
        t2.Rows(0).Style.TextColor = Color.Black
        t2.Rows(0).Style.BackColor = Color.LightGray

        t2.Style.GridLines.All = LineDef.Default
        t2.Style.GridLines.Horz = LineDef.Default
        t2.Style.GridLines.Vert = LineDef.Default

        t2.Cells(0, 0).Text = "REFERENCE #"
        t2.Cells(0, 1).Text = "INVOICE DATE"
        t2.Cells(0, 2).Text = "AMOUNT PAID"
        t2.Cells(0, 3).Text = "REFERENCE #"
        t2.Cells(0, 4).Text = "INVOICE DATE"
        t2.Cells(0, 5).Text = "AMOUNT PAID"

        t2.Cols(2).SizingMode = CType(2, TableSizingModeEnum)
        t2.Cols(2).Style.TextAlignHorz = CType(2, AlignHorzEnum)
        t2.Cols(5).SizingMode = CType(2, TableSizingModeEnum)
        t2.Cols(5).Style.TextAlignHorz = CType(2, AlignHorzEnum)
        t2.Rows(0).Style.FontBold = True

        ' The column toggle and row counter are reset for the second table, which is filled from
        ' the same grid rows in the same order.
        lCol = False
        r = 1
        If C1DCheqDate.ValueIsDbNull = False Then
            sName = "Cheque Date: " & Format(C1DCheqDate.Value, "MMM dd, yyyy")
        End If

        t2.Cells(r, 0).SpanCols = 6
        t2.Cells(r, 0).Text = SysFunc.GetVendorName(cVendCode.ToString).ToString.Trim & _
        "      Cheque Amount: " & Format(C1NAmount.Value, "$###,###,##0.00") & _
        "      " & sName.ToString.Trim

        r = r + 1
        For n = 0 To nnRows
            pMoney = DbGPay.Item(n, 4)

            If pMoney <> 0.0 Then
                If SysVar.TPayableTable.Find("PAYID:" & Val(DbGPay.Item(n, 6)), "PAYABLE_PAYID", False, False) = True Then

                    If lCol = False Then
                        t2.Cells(r, 0).Text = DBFOpen.GetStrData(SysVar.TPayableTable, "InvoiceNum").ToString.Trim
                        If SysVar.TPayableTable.Get("InvDate").IsNull = False Then
                            t2.Cells(r, 1).Text = Format(SysVar.TPayableTable.Get("InvDate").Value, "MMM dd, yyyy")
                        End If
                        t2.Cells(r, 2).Text = Format(pMoney, "$###,###,##0.00")
                        lCol = True
                    Else
                        t2.Cells(r, 3).Text = DBFOpen.GetStrData(SysVar.TPayableTable, "InvoiceNum").ToString.Trim
                        If SysVar.TPayableTable.Get("InvDate").IsNull = False Then
                            t2.Cells(r, 4).Text = Format(SysVar.TPayableTable.Get("InvDate").Value, "MMM dd, yyyy")
                        End If
                        t2.Cells(r, 5).Text = Format(pMoney, "$###,###,##0.00")
                        r = r + 1
                        lCol = False
                    End If
                End If
            End If

        Next

        ' Two pairs of stub positions are used: when the license code matches one particular
        ' value, both tables are drawn slightly higher (3.84 and 7.31 instead of 3.9 and 7.38).
        If SysVar.iLicCode.ToString.Trim.ToUpper = "LICENSE-CODE-PLACEHOLDER" Then
            Pdoc.RenderDirect(0.28, 3.84, t)
            Pdoc.RenderDirect(0.28, 7.31, t2)
        Else
            Pdoc.RenderDirect(0.28, 3.9, t)
            Pdoc.RenderDirect(0.28, 7.38, t2)
        End If

        n = Nothing
        r = Nothing
        pMoney = Nothing
        lCol = Nothing
        sName = Nothing
        nnRows = Nothing
        t = Nothing
        t2 = Nothing
    End Sub

    ''' <summary>
    ''' Produces the whole cheque in the shared print document. It clears the document, sets narrow
    ''' margins and the font, and renders the header and then the stubs between StartDoc and EndDoc.
    ''' The result is shown in a preview window before the document is cleared again.
    ''' </summary>
    Private Sub PrintCheque()
        Pdoc.Clear()

        Pdoc.AllowNonReflowableDocs = True
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        Pdoc.StartDoc()
        PrintChequeHeader()
        PrintCheqDetail()
        Pdoc.EndDoc()

        Dim frmView As New PreviewNew(Pdoc, "Print Cheque", True)
        frmView.Show(Me)
        frmView.Dispose()

        Pdoc.Clear()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Works only for the CHEQUE payment type with something applied. It makes sure the cheque
    ''' layout file exists in the data folder, copying the one beside the program if needed, prints
    ''' the cheque, then runs the normal posting path, which still applies its own balance check and
    ''' confirmation.
    ''' </summary>
    Private Sub btnCheque_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheque.Click
        If CmbPayType.Text.ToString.Trim.ToUpper = "CHEQUE" Then
            If nApplied > 0.0 Then
                ' The layout file must be in the data folder before printing, because the header
                ' routine loads it from there.
                If File.Exists(SysVar.iDataFilePath & "CHEQ_JALDANIX.XML") = False Then
                    File.Copy(Application.StartupPath & "\CHEQ_JALDANIX.XML", SysVar.iDataFilePath & "CHEQ_JALDANIX.XML")
                End If

                PrintCheque()
                btnPost_Click(sender, e)
            Else
                MsgBox("Apply payment to outstanding Invoices! Zero amount applied", MsgBoxStyle.Information, "Print Cheque")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the fields of the loaded cheque layout report directly (date, amount in words and
    ''' figures, payee and address) instead of drawing text at computed positions. It also pads
    ''' cVendCode to 20 characters for the vendor search.
    ''' </summary>
    Private Sub PrintXMLCheque()
        C1RepCheq.Load(SysVar.iDataFilePath & "CHEQ_JALDANIX.XML", "CHEQUE_DATE")
        Dim t As C1.C1Report.C1Report = New C1.C1Report.C1Report
        t = C1RepCheq
        Dim sString As String
        Dim dMoney As Double
        dMoney = C1NAmount.Value
        dMoney = Math.Round(dMoney, 2)
        Dim dDate As Date

        If C1DCheqDate.ValueIsDbNull = False Then
            dDate = C1DCheqDate.Value
        Else
            dDate = Now.Date
        End If

        Pdoc.StartDoc()
        t.Fields("CHEQUEDATE").Text = Format(dDate.Date, "MMM dd, yyyy")

        'Write Dollar Amounts
        sString = DollText.Write_Num(dMoney).ToString.Trim
        t.Fields("WRITE_DOLL").Text = sString.ToString.Trim
        t.Fields("AMOUNT_NUM").Text = Format(dMoney, "$###,###,##0.00")

        cVendCode = cVendCode.ToString.Trim.ToUpper
        cVendCode = SysFunc.FillInSpace(cVendCode.ToString, 20)

        If SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(cVendCode.ToString), "VENDOR_VENDOR", False, False) = True Then
            t.Fields("PAYEE").Text = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim
            t.Fields("ADDRESS1").Text = DBFOpen.GetStrData(SysVar.TVendorTable, "Addr1").ToString.Trim

            If DBFOpen.GetStrData(SysVar.TVendorTable, "Addr2").ToString.Trim.Length > 0 Then
                t.Fields("ADDRESS2").Text = DBFOpen.GetStrData(SysVar.TVendorTable, "Addr2").ToString.Trim
            End If
            sString = SysFunc.CityProv(DBFOpen.GetStrData(SysVar.TVendorTable, "City").ToString, _
                                         DBFOpen.GetStrData(SysVar.TVendorTable, "Province").ToString, _
                                         DBFOpen.GetStrData(SysVar.TVendorTable, "PostalCode").ToString)

            t.Fields("CITYPROV").Text = sString.ToString.Trim
        End If

        t = Nothing
    End Sub

    ''' <summary>
    ''' Draws the cheque face by placing text at positions taken from the fields of the layout
    ''' report: date, amount in words, amount in figures, payee name and address. Each field's Top
    ''' and Left, in twips (1440 per inch), are offset by 575 twips and converted to inches.
    ''' </summary>
    Private Sub PrintChequeHeader()
        Dim sString As String
        Dim nX, nY As Double
        Dim dDate As Date
        Dim dMoney As Double
        Dim titleFont As New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        Dim textFont As New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)

        nX = 0.0

        dMoney = C1NAmount.Value
        dMoney = Math.Round(dMoney, 2)

        If C1DCheqDate.ValueIsDbNull = False Then
            dDate = C1DCheqDate.Value
        Else
            dDate = Now.Date
        End If

        C1RepCheq.Load(SysVar.iDataFilePath & "CHEQ_JALDANIX.XML", "CHEQUE_DATE")

        Dim t As C1.C1Report.C1Report = New C1.C1Report.C1Report
        t = C1RepCheq

        ' Example: a field whose Top is 865 twips is drawn at (865 + 575) / 1440 = 1.0.
        nY = (t.Fields("CHEQUEDATE").Top + 575) / 1440
        nX = (t.Fields("CHEQUEDATE").Left + 575) / 1440
        Pdoc.Style.Font = textFont

        ' The CheqFile system value picks the date style. A value beginning with DATE prints the
        ' date as text; anything else spells out month, day and year digit by digit.
        If Mid(DBFOpen.GetStrData(SysVar.TSysValueTable, "CheqFile").ToString, 1, 4).ToUpper = "DATE" Then
            Pdoc.RenderDirectText(nX, nY, Format(dDate.Date, "MMM dd, yyyy"), 2, 0.2, Pdoc.Style)
        Else
            ' Slots 1-2 hold the month, 3-4 the day and 5-8 the year; slot 0 is not used.
            ' Single-digit parts get a leading zero, so month 3 and day 9 begin "0 3 0 9".
            Dim sDay(8) As String
            'Write Date
            sString = Str(dDate.Day)
            sString = sString.ToString.Trim
            If dDate.Day >= 10 Then
                sDay(3) = Mid(sString, 1, 1)
                sDay(4) = Mid(sString, 2, 1)
            Else
                sDay(3) = "0"
                sDay(4) = sString.ToString.Trim
            End If

            'Write Month
            sString = Str(dDate.Month)
            sString = sString.ToString.Trim

            If dDate.Month >= 10 Then
                sDay(1) = Mid(sString, 1, 1)
                sDay(2) = Mid(sString, 2, 1)
            Else
                sDay(1) = "0"
                sDay(2) = sString.ToString.Trim
            End If

            'Write Year
            sString = Str(dDate.Year)
            sString = sString.ToString.Trim
            If sString.ToString.Trim.Length = 2 Then
                sString = "20" & sString.ToString
            End If
            sDay(5) = Mid(sString.ToString, 1, 1)
            sDay(6) = Mid(sString.ToString, 2, 1)
            sDay(7) = Mid(sString.ToString, 3, 1)
            sDay(8) = Mid(sString.ToString, 4, 1)

            ' The digits are joined with single spaces so each one is printed apart from its
            ' neighbours.
            sString = sDay(1).ToString & " " & sDay(2).ToString & " " & sDay(3).ToString & " " & _
                      sDay(4).ToString & " " & sDay(5).ToString & " " & sDay(6).ToString & " " & sDay(7).ToString & " " & sDay(8).ToString
            Pdoc.RenderDirectText(nX, nY, sString.ToString, 2, 0.2, Pdoc.Style)

            sDay = Nothing
        End If

        'Write Dollar Amounts
        Pdoc.Style.Font = titleFont
        Pdoc.Style.TextAlignHorz = CType(0, AlignHorzEnum)
        ' The amount in words comes from DollText.Write_Num and gets the widest area on the cheque
        ' face.
        sString = DollText.Write_Num(dMoney).ToString.Trim

        nY = (t.Fields("WRITE_DOLL").Top + 575) / 1440
        nX = (t.Fields("WRITE_DOLL").Left + 575) / 1440

        Pdoc.RenderDirectText(nX, nY, sString.ToString.Trim, 6.81, 0.2, Pdoc.Style)
        Pdoc.Style.Font = textFont
        nY = (t.Fields("AMOUNT_NUM").Top + 575) / 1440
        nX = (t.Fields("AMOUNT_NUM").Left + 575) / 1440
        ' The figure is printed without a dollar sign, unlike the amounts on the stubs.
        Pdoc.RenderDirectText(nX, nY, Format(dMoney, "###,###,##0.00"), 0.75, 0.2, Pdoc.Style)


        ' Payee and address are drawn only when the vendor is found. The second address line is
        ' skipped when blank.
        If SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(cVendCode.ToString), "VENDOR_VENDOR", False, False) = True Then
            nY = (t.Fields("PAYEE").Top + 575) / 1440
            nX = (t.Fields("PAYEE").Left + 575) / 1440
            Pdoc.RenderDirectText(nX, nY, DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim, 2.78, 0.2, Pdoc.Style)

            nY = (t.Fields("ADDRESS1").Top + 575) / 1440
            nX = (t.Fields("ADDRESS1").Left + 575) / 1440
            Pdoc.RenderDirectText(nX, nY, DBFOpen.GetStrData(SysVar.TVendorTable, "Addr1").ToString.Trim, 2.78, 0.2, Pdoc.Style)

            If DBFOpen.GetStrData(SysVar.TVendorTable, "Addr2").ToString.Trim.Length > 0 Then
                nY = (t.Fields("ADDRESS2").Top + 575) / 1440
                nX = (t.Fields("ADDRESS2").Left + 575) / 1440
                Pdoc.RenderDirectText(nX, nY, DBFOpen.GetStrData(SysVar.TVendorTable, "Addr2").ToString.Trim, 2.78, 0.2, Pdoc.Style)
            End If

            sString = SysFunc.CityProv(DBFOpen.GetStrData(SysVar.TVendorTable, "City").ToString, _
                                         DBFOpen.GetStrData(SysVar.TVendorTable, "Province").ToString, _
                                         DBFOpen.GetStrData(SysVar.TVendorTable, "PostalCode").ToString)

            nY = (t.Fields("CITYPROV").Top + 575) / 1440
            nX = (t.Fields("CITYPROV").Left + 575) / 1440

            Pdoc.RenderDirectText(nX, nY, sString.ToString.Trim, 2.78, 0.2, Pdoc.Style)
        End If

        sString = Nothing
        nX = Nothing
        nY = Nothing
        t = Nothing
        dMoney = Nothing
        dDate = Nothing
        titleFont = Nothing
        textFont = Nothing
    End Sub
End Class
