''' <summary>
''' Records a customer payment against that customer's outstanding invoices and then posts it. A
''' customer is chosen by code or by name, either typed, picked through LookCust, or passed to the
''' constructor, and QuickTot shows what they owe. After an amount is entered, btnDistribute_Click
''' calls LoadData to fill the in-memory INVBAL table that the DbGPay grid is bound to. Pay All, Pay
''' One, a grid double click or typing then set the APPLY amount per row, and each path keeps the
''' shared nToApply and nApplied totals and their labels in step. btnPost_Click requires the applied
''' amount plus any accepted remainder to equal the amount received, locks the paid invoices, and
''' writes one receipt header plus a transaction row and an offset row per paid invoice.
''' CreateInvTable must run in PayInv_Load before anything touches dsInv, and EnableDisAble switches
''' the form between entry mode and distribution mode.
''' </summary>
Public Class PayInv

    'variables
    Dim cCustCode As String
    ''' <summary>
    ''' Running sum of the APPLY column. Every grid handler moves an amount between this and
    ''' nToApply, so the two always add up to the amount received while a distribution is open.
    ''' </summary>
    Dim nApplied As Double
    ''' <summary>
    ''' Part of the entered amount not yet allocated to any row. It is reset from C1NAmount whenever
    ''' the grid is rebuilt or cleared.
    ''' </summary>
    Dim nToApply As Double

    'DataSet DataTable for Bal For This Customer
    Dim dsInv As DataSet


    ''' <summary>
    ''' Keeps the customer code handed in by the caller. PayInv_Load pads it and, when it is not
    ''' blank, preloads that customer; a blank string opens the form with no customer selected.
    ''' </summary>
    Public Sub New(ByVal cCst As String)
        'Show form
        '*********                
        InitializeComponent()
        cCustCode = cCst.ToString
    End Sub

    Private Sub LookCustomer()
        'Find a Customer
        '***************        
        SysVar.iStrData = " "
        ' LookCust opens on the typed code in CUSTID order. On OK the picked code comes back
        ' through the shared SysVar.iStrData, which is set to a blank first so a value left by an
        ' earlier lookup is not taken.
        Dim Look As New LookCust(txtSchCustCode.Text.ToString, "CUSTID")
        If Look.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtSchCustCode.Text = SysVar.iStrData.ToString.Trim
        End If
        Look.Dispose()

    End Sub

    Private Sub LookCustName()
        'Finds a customer based on Name (browse)
        '***************************************
        SysVar.iStrData = " "
        ' Works the same way as LookCustomer, but browses by NAME and writes the picked value into
        ' the name box.
        Dim Look As New LookCust(txtCustName.Text.ToString, "NAME")
        If Look.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtCustName.Text = SysVar.iStrData.ToString.Trim
        End If
        Look.Dispose()

    End Sub

    ''' <summary>
    ''' Copies the current row of TCustomerTable onto the screen, so a Find must have positioned
    ''' that row first. Paid By defaults to the company name and can be overwritten before posting.
    ''' </summary>
    Private Sub PostCust()
        'Show Selected Customer on this screen
        '**************************************
        txtSchCustCode.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Cust_Id").ToString.Trim
        txtCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
        txtPaidBy.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim

    End Sub

    Private Sub PayInv_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'clean up
        '********
        cCustCode = Nothing
        nApplied = 0
        nToApply = 0

        ' dsInv is created in PayInv_Load through CreateInvTable, so it already exists whenever
        ' the form can close.
        dsInv.Dispose()

        GC.Collect()

    End Sub

    Private Sub PayInv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        nApplied = 0
        nToApply = 0

        'make sure we are on first Customer, otherwise the FIND were not be correct
        If SysVar.TCustomerTable.RowCount > 0 Then
            SysVar.TCustomerTable.First()
        End If

        'Load any Toolltips
        ToolTip.SetToolTip(txtSchCustCode, "Enter Customer Code Payment from. Press F5 or Double Click to Browse Customer File")
        ToolTip.SetToolTip(txtCustName, "Enter Customer Name Payment from. Press F5 or Double Click to Browse Customer File")
        ToolTip.SetToolTip(txtPaidBy, "Enter Name payment received from")
        ToolTip.SetToolTip(CmbPayType, "Select Type of Payment received")
        ToolTip.SetToolTip(txtNotes, "Enter comments regarding this payment")
        ToolTip.SetToolTip(C1DChequeDate, "Enter Date on the Cheque")
        ToolTip.SetToolTip(txtCheqNo, "Enter Cheque or Payment reference #")
        ToolTip.SetToolTip(C1DTransDate, "Enter Date of Transaction / Payment Date")
        ToolTip.SetToolTip(C1NAmount, "Enter Payment Amount")
        ToolTip.SetToolTip(ChkBadDebt, "Check - to include outstanding Bad Debt Invoices in the Outstanding List")
        ToolTip.SetToolTip(btnPayOne, "Apply Payment / Remove Payment on Selected outstanding Invoice")
        ToolTip.SetToolTip(btnPayAll, "Distribute Payment to all outstanding Balances from the oldest")
        ToolTip.SetToolTip(btnCancel, "Cancel this Customer Payment and restart a new one")
        ToolTip.SetToolTip(btnPost, "Save and Post Payment entered")
        ToolTip.SetToolTip(btnDistribute, "Distribute Receipt ($$) on outstanding Invoices")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Receipts screen")
        ToolTip.SetToolTip(DbGPay, "Outstanding Balances.  Enter Partial payment manually in Apply Column. Press Enter to Apply Payment.")

        txtSchCustCode.Clear()
        txtCheqNo.Clear()

        'preload to uper case
        txtSchCustCode.CharacterCasing = CharacterCasing.Upper
        txtCheqNo.CharacterCasing = CharacterCasing.Upper

        'default Dates to now
        '***************************
        C1NAmount.Value = 0
        C1DChequeDate.Value = Now.Date
        C1DTransDate.Value = Now.Date

        ' Starts in entry mode: the customer and amount are editable, and the grid and posting
        ' buttons stay off until Distribute finds rows.
        EnableDisAble(True)

        'LoadPayType Combo
        LoadPayType()

        'load temp Customer Outstanding Table
        CreateInvTable()

        'Load Customer if sent in
        '***************************        
        If cCustCode.ToString.Trim.Length > 0 Then
            ' The code is space-padded to 20 characters before the Find, the same padding the
            ' validating handler applies to a typed code. cCustCode keeps the padded form while
            ' the box shows it trimmed.
            cCustCode = SysFunc.FillInSpace(cCustCode.ToString, 20)
            txtSchCustCode.Text = cCustCode.ToString.Trim
            ' The name, paid-by and total are filled, and focus moves to the payment type, only
            ' when the code is on file. An unknown code leaves just the code in its box.
            If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(cCustCode.ToString), "CUSTOMER_CUSTID", False, False) Then
                PostCust()
                QuickTot()
                CmbPayType.Focus()
            End If
        End If

        'Cursor
        '*******
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Fills the payment type combo from TPayTypeTable in PAYTYPE_PAYTYPE order and preselects the
    ''' entry whose trimmed, uppercased text is CHEQUE. If several entries match, the last one wins
    ''' because nDefSel is overwritten each time.
    ''' </summary>
    Private Sub LoadPayType()
        'Generate Payment Type
        '*********************
        Dim nDefSel As Long = -1
        Dim nCnt As Long = 0

        SysVar.TPayTypeTable.ActiveIndex = "PAYTYPE_PAYTYPE"
        SysVar.TPayTypeTable.First()
        While SysVar.TPayTypeTable.EndOfTable = False
            If DBFOpen.GetStrData(SysVar.TPayTypeTable, "PayType").ToString.Trim.ToUpper = "CHEQUE" Then
                nDefSel = nCnt
            End If
            CmbPayType.Items.Add(DBFOpen.GetStrData(SysVar.TPayTypeTable, "PayType").ToString)
            nCnt += 1
            SysVar.TPayTypeTable.Next()
        End While
        If nDefSel >= 0 Then
            CmbPayType.SelectedIndex = nDefSel
        Else
            ' When there is no CHEQUE entry, nothing is selected and a blank 20-space entry is
            ' appended to the list instead.
            CmbPayType.Items.Add(Space(20))
        End If
        nDefSel = 0
        nCnt = 0

    End Sub

    ''' <summary>
    ''' Builds the INVBAL table behind the grid. Column order matters because the grid handlers
    ''' address cells by index: 0 is INVOICE, 3 is OUTSTAND and 4 is APPLY.
    ''' </summary>
    Private Sub CreateInvTable()
        'Customer Invoice Table of balances
        '**********************************        

        'DataTable definitions
        '*********************
        Dim tbCodes As New DataTable("INVBAL")

        'The invoice number
        '*******************
        Dim dcName As New DataColumn
        dcName.DataType = System.Type.GetType("System.Int64")
        dcName.ColumnName = "INVOICE"
        ' The invoice number cannot change once a row is added. The other columns stay writable so
        ' that APPLY can be edited in the grid.
        dcName.ReadOnly = True
        dcName.Unique = False
        tbCodes.Columns.Add(dcName)

        'Invoice Date
        '*************
        dcName = New DataColumn
        dcName.DataType = System.Type.GetType("System.DateTime")
        dcName.ColumnName = "INVDATE"
        dcName.ReadOnly = False
        dcName.Unique = False
        tbCodes.Columns.Add(dcName)

        'Invoice Total (for ref)
        '************************
        dcName = New DataColumn
        dcName.DataType = System.Type.GetType("System.Double")
        dcName.ColumnName = "TOTAL"
        dcName.ReadOnly = False
        dcName.Unique = False
        tbCodes.Columns.Add(dcName)

        'Invoice Balance
        '****************
        dcName = New DataColumn
        dcName.DataType = System.Type.GetType("System.Double")
        dcName.ColumnName = "OUTSTAND"
        dcName.ReadOnly = False
        dcName.Unique = False
        tbCodes.Columns.Add(dcName)

        'Amount to Apply
        '***********
        dcName = New DataColumn
        dcName.DataType = System.Type.GetType("System.Double")
        dcName.ColumnName = "APPLY"
        dcName.ReadOnly = False
        dcName.Unique = False
        tbCodes.Columns.Add(dcName)

        'dataset
        '*******
        dsInv = New DataSet()
        dsInv.Tables.Add(tbCodes)

        dcName = Nothing

    End Sub

    ''' <summary>
    ''' Rebuilds INVBAL from the transaction file for cCustCode and returns True only when at least
    ''' one invoice has a non-zero balance. Transactions are read in TRANS_CUSTID order and grouped
    ''' by invoice. Each group's balance is the rounded sum of Total over the rows whose TransType
    ''' is one of the letters in cTransStr.
    ''' </summary>
    Private Function LoadData() As Boolean
        'Load outstanding customers
        '***************************        
        LoadData = False
        Dim nInvBal, nInvTotal, nSumTotal As Double

        Dim cTransStr As String = "IPXY"
        Dim dTransDate As Date
        Dim nInvNum As Long
        Dim nTableKey As Long
        Dim ndRow As DataRow
        Dim lOutStand As Boolean = False

        nApplied = 0
        nToApply = 0

        nTableKey = 0

        'CHECK FOR uneven Cents or Fractions of Cents remaining and fix to 100 anyway for now:
        SysFunc.CheckCents(Str(nApplied).ToString)
        ' Empties the table so that a second Distribute does not append to the previous customer's
        ' rows.
        dsInv.Clear()

        'First go through Each Transactions
        '**********************************
        SysVar.TTransTable.ActiveIndex = "TRANS_CUSTID"
        ' The Find positions on the first transaction for this customer. The outer loop then runs
        ' only while Cust_Id still matches, so no other customer's rows are read.
        If SysVar.TTransTable.Find("CUST_ID:" & SysFunc.PrepareStr(cCustCode.ToString), "TRANS_CUSTID", True, False) Then

            While DBFOpen.GetStrData(SysVar.TTransTable, "Cust_Id").ToString.Trim = cCustCode.ToString.Trim And SysVar.TTransTable.EndOfTable = False

                'reset temp totals for balance and offset amounts
                '************************************************
                nInvBal = 0
                nInvTotal = 0
                dTransDate = Now.Date
                nInvNum = DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice")
                lOutStand = True

                'Get Bad Debt Flag setting for invoice (within the transaction key)
                '******************
                If ChkBadDebt.Checked = False Then
                    If SysVar.TInvoiceTable.Find("INVOICE:" & CStr(nInvNum), "INVOICE_INVOICE", False, False) Then
                        If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "BadDebt") = True Then
                            lOutStand = False
                        End If
                    End If
                End If

                'EXAMINE Transaction Invoice Number
                '***********************************
                If lOutStand Then
                    ' Consumes every consecutive row with the same customer and invoice. The
                    ' grouping relies on TRANS_CUSTID order keeping an invoice's rows together;
                    ' rows of one invoice that are split apart would each become a separate grid
                    ' row.
                    While DBFOpen.GetStrData(SysVar.TTransTable, "Cust_Id").ToString.Trim = cCustCode.ToString.Trim _
                        And DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice") = nInvNum And SysVar.TTransTable.EndOfTable = False
                        'get Invoice total
                        '*****************
                        If DBFOpen.GetStrData(SysVar.TTransTable, "TransType").ToString = "I" Then
                            nInvTotal = DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                            dTransDate = SysVar.TTransTable.Get("TransDate").Value
                        End If

                        'Construct Balance
                        '******************
                        If InStr(cTransStr.ToString, DBFOpen.GetStrData(SysVar.TTransTable, "TransType").ToString, CompareMethod.Text) > 0 Then
                            nInvBal += DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                            nInvBal = Math.Round(nInvBal, 2)
                        End If
                        SysVar.TTransTable.Next()

                    End While

                    'Cummulative
                    nSumTotal += nInvBal

                    'Round it to 00 CENTS
                    '********************
                    If nInvBal > 0 And nInvBal <= 0.01 Then
                        nInvBal = 0
                    End If
                    If nInvBal < 0 And nInvBal >= -0.01 Then
                        nInvBal = 0
                    End If

                    SysFunc.CheckCents(Str(nInvBal).ToString)

                    'Add row on OUTSTANDING
                    '***********************                                
                    If nInvBal <> 0 Then
                        ndRow = dsInv.Tables("INVBAL").NewRow
                        ndRow.Item("INVOICE") = nInvNum
                        ndRow.Item("INVDATE") = dTransDate
                        ndRow.Item("TOTAL") = nInvTotal
                        ndRow.Item("OUTSTAND") = nInvBal
                        ndRow.Item("APPLY") = 0.0
                        dsInv.Tables("INVBAL").Rows.Add(ndRow)
                        nTableKey += 1
                    End If

                Else
                    ' A skipped bad-debt invoice is passed over one row at a time, so its header
                    ' is looked up again for each of its rows.
                    SysVar.TTransTable.Next()
                End If

            End While

        End If

        'Now show outstanding Balance
        '*****************************
        LblOwe.Text = "Total Outstanding: " & Format(nSumTotal, "$###,###,##0.00")
        ' The whole entered amount starts as unapplied, and the applied figure starts at zero.
        lblApply.Text = Format(C1NAmount.Value, "$###,###,##0.00")
        nToApply = C1NAmount.Value
        nApplied = 0
        lblApplied.Text = "$0.00"

        'Post Binding
        '***********
        DbGPay.SetDataBinding(dsInv, "INVBAL", True)

        'DRAW 
        '******
        DbGPay.Refresh()

        'IF NO OUTSTANDING INVOICES WERE FOUND
        '*************************************
        If nTableKey = 0 Then
            MsgBox("No Outstanding Invoices for Customer Selected", MsgBoxStyle.OkOnly, "Check for Outstanding Invoices")
            C1NAmount.Value = 0
            dsInv.Clear()
            DbGPay.Refresh()
            LblOwe.Text = "Total Outstanding: "
            lblApply.Text = "$0.00"
            nToApply = 0
            nApplied = 0
            lblApplied.Text = "$0.00"
            CmbPayType.Focus()
        Else
            LoadData = True
        End If

        'Cleanup
        '********
        nInvBal = 0
        nInvTotal = 0
        nSumTotal = 0

        dTransDate = Nothing
        nInvNum = Nothing
        nTableKey = Nothing
        cTransStr = Nothing
        ndRow = Nothing
        lOutStand = Nothing

        GC.Collect()

    End Function

    ''' <summary>
    ''' Shows the customer's total outstanding for the code in txtSchCustCode without building grid
    ''' rows. It walks the same TRANS_CUSTID range and applies the same bad-debt rule as LoadData,
    ''' but keeps one running sum across all invoices. With a blank code, the label is left with no
    ''' amount.
    ''' </summary>
    Private Sub QuickTot()
        'Requires BOTH Customer Code and Amount
        '**************************************
        Dim nInvBal As Double = 0
        Dim nInvNum As Long = 0
        Dim cTransStr As String = "IPXY"
        Dim lPrint As Boolean = False
        Dim cQuickCust As String

        cQuickCust = txtSchCustCode.Text.ToString.Trim.ToUpper
        LblOwe.Text = "Total Outstanding: "

        If cQuickCust.ToString.Length > 0 Then

            'MAKE SURE KEY IS ON FOR FIND - not in LOOK UP OR LAST NAME KEY HIT
            '******************************************************************
            If cQuickCust.ToString.Length < 20 Then
                ' Padded to 20 characters before the Find, as everywhere else on this form.
                cQuickCust = SysFunc.FillInSpace(cQuickCust.ToString, 20)
            End If

            'go through each transaction to post Cent Balance
            '*******************************************
            nInvBal = 0
            SysVar.TTransTable.ActiveIndex = "TRANS_CUSTID"
            If SysVar.TTransTable.Find("CUST_ID:" & SysFunc.PrepareStr(cQuickCust.ToString), "TRANS_CUSTID", True, False) Then
                While DBFOpen.GetStrData(SysVar.TTransTable, "Cust_Id").ToString.Trim = cQuickCust.ToString.Trim And SysVar.TTransTable.EndOfTable = False
                    nInvNum = DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice")
                    lPrint = True
                    If ChkBadDebt.Checked = False Then
                        If SysVar.TInvoiceTable.Find("INVOICE:" & CStr(nInvNum), "INVOICE_INVOICE", False, False) Then
                            If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "BadDebt") = True Then
                                lPrint = False
                            End If
                        End If
                    End If

                    'EXAMINE Transaction Invoice Number 
                    '***********************************
                    If lPrint Then
                        While DBFOpen.GetStrData(SysVar.TTransTable, "Cust_Id").ToString = cCustCode.ToString _
                            And DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice") = nInvNum And SysVar.TTransTable.EndOfTable = False
                            If InStr(cTransStr.ToString, DBFOpen.GetStrData(SysVar.TTransTable, "TransType").ToString, CompareMethod.Text) > 0 Then
                                nInvBal += DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                                nInvBal = Math.Round(nInvBal, 2)
                            End If
                            SysVar.TTransTable.Next()

                        End While

                    Else
                        SysVar.TTransTable.Next()
                    End If

                End While

            End If
            ' The label shows the running sum over every included invoice, with credits netted
            ' against debts.
            LblOwe.Text = "Total Outstanding: " & Format(nInvBal, "$###,###,##0.00")
        End If

        'clean up

        nInvBal = 0
        nInvNum = Nothing
        cTransStr = Nothing
        lPrint = Nothing
        cQuickCust = Nothing

    End Sub

    ''' <summary>
    ''' True puts the form in entry mode, with customer, amount and Distribute enabled. False puts
    ''' it in distribution mode, where the amount and customer are frozen and the grid, Pay One, Pay
    ''' All, Cancel and Post are live. Freezing the amount keeps nToApply consistent with the grid
    ''' rows built from it.
    ''' </summary>
    Private Sub EnableDisAble(ByVal lAble As Boolean)
        'Enables / Disables controls
        '***************************
        txtSchCustCode.Enabled = lAble
        txtCustName.Enabled = lAble
        C1NAmount.Enabled = lAble

        btnPost.Enabled = Not lAble
        btnCancel.Enabled = Not lAble
        btnPayOne.Enabled = Not lAble
        btnPayAll.Enabled = Not lAble
        btnPost.Enabled = Not lAble
        DbGPay.Enabled = Not lAble
        btnDistribute.Enabled = lAble

    End Sub

    ''' <summary>
    ''' Posts the distributed payment. It totals column 4 (APPLY), offers to take any unallocated
    ''' rest as a deposit, and then requires the applied total to match the amount received after
    ''' SysFunc.CheckCents on both. Only after that are the paid invoices locked and the records
    ''' written. Post is disabled during the work and re-enabled on each early exit.
    ''' </summary>
    Private Sub btnPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPost.Click
        'post it
        '********
        Dim lPaid As Boolean
        Dim liCnt2, nRowCnt As Integer
        Dim nPayNUM As Long
        Dim nRcPayAmt, nBalAmt As Double
        Dim cRecStr As String


        ' Rows in the grid's first split. The count is turned into the last row index below, so -1
        ' means there are no rows.
        nRowCnt = DbGPay.Splits.Item(0).Rows.Count
        liCnt2 = 0
        nRcPayAmt = 0
        btnPost.Enabled = False
        nRowCnt -= 1

        If nRowCnt >= 0 And C1NAmount.Value > 0 Then

            For liCnt2 = 0 To nRowCnt
                nRcPayAmt += DbGPay.Item(liCnt2, 4)
                nRcPayAmt = Math.Round(nRcPayAmt, 2)
            Next liCnt2

            'if something left - write it to Customer Deposit File if user agrees
            '*******************************************************************
            nToApply = Math.Round(C1NAmount.Value - nRcPayAmt, 2)
            nApplied = Math.Round(nRcPayAmt, 2)
            lblApply.Text = Format(nToApply, "$###,###,##0.00")
            lblApply.Refresh()
            lblApplied.Text = Format(nApplied, "$###,###,##0.00")
            lblApplied.Refresh()

            If nToApply > 0 Then
                If MsgBox("Amount left to Apply: " & lblApply.Text.ToString.Trim & " - Save it to Customer Deposit file?", MsgBoxStyle.YesNo, "Amount received greater then Amount Owed") = MsgBoxResult.Yes Then
                    nApplied += nToApply
                    nRcPayAmt = nApplied
                    nToApply = 0
                    lblApply.Text = Format(nToApply, "$###,###,##0.00")
                    lblApply.Refresh()
                    lblApplied.Text = Format(nApplied, "$###,###,##0.00")
                    lblApplied.Refresh()
                End If
            End If

            'Validate AND POST IT - IF ALL IS IN BALANCE
            '*******************************************
            Dim cPayStr As String

            ' Both sides go through Str and CheckCents and are then compared as strings, so the
            ' check is made on those results rather than on the raw doubles.
            cPayStr = Str(nRcPayAmt)
            cRecStr = Str(C1NAmount.Value)

            'remove ALL CENTS AND CONVERT BACK TO STRING
            '********************************************
            cPayStr = SysFunc.CheckCents(cPayStr.ToString)
            cRecStr = SysFunc.CheckCents(cRecStr.ToString)

            'apply a compare
            '***************
            If String.Equals(cPayStr.ToString, cRecStr.ToString) = False Then
                MsgBox("Can NOT Post - Not in Balance", MsgBoxStyle.Critical, "Payment and Amount Received Validation")
                btnPost.Enabled = True
                Exit Sub
            End If

            If MsgBox("Post Payment Entered?", MsgBoxStyle.YesNo, "Post Payment") = MsgBoxResult.No Then
                btnPost.Enabled = True
                Exit Sub
            End If

            ' Every invoice paid is locked before anything is written, so a payment is posted whole.
            Dim cPaid As New List(Of String)
            ' Builds a lock key for each grid row with a non-zero APPLY. If LockRows fails,
            ' nothing has been written yet and Post is enabled again for a retry.
            For liCnt2 = 0 To nRowCnt
                If DbGPay.Item(liCnt2, 4) <> 0 Then cPaid.Add("INVOICE:" & CStr(Val(DbGPay.Item(liCnt2, 0))))
            Next
            If DBFOpen.LockRows(SysVar.TInvoiceTable, "INVOICE_INVOICE", cPaid, "Invoice Header Record") = False Then
                btnPost.Enabled = True
                Exit Sub
            End If

            'RESET CURSOR
            '*************
            Cursor.Current = Cursors.WaitCursor


            'write it to table / offset / unpost invoices
            '********************************************
            lPaid = True
            nPayNUM = 0

            'Lock a unique Payment number
            '****************************
            nPayNUM = SysFunc.ReturnNextTransNo()

            ' The loop body runs once and leaves through Exit While. The payment number from
            ' SysFunc.ReturnNextTransNo links the receipt header, every transaction row and every
            ' offset row, and it is passed to PrPayRec for the receipt.
            While lPaid
                'Write Current Header Record
                '****************************
                SysVar.TReceiptsTable.Insert()
                SysVar.TReceiptsTable.PutString("TransType", "P")
                SysVar.TReceiptsTable.PutString("Cust_Id", cCustCode.ToString.Trim.ToUpper)
                ' An empty date picker falls back to today. The same fallback is used for every
                ' transaction and cheque date written below.
                If C1DTransDate.ValueIsDbNull = False Then
                    SysVar.TReceiptsTable.PutDateTime("TransDate", C1DTransDate.Value)
                Else
                    SysVar.TReceiptsTable.PutDateTime("TransDate", Now.Date)
                End If
                If C1DChequeDate.ValueIsDbNull = False Then
                    SysVar.TReceiptsTable.PutDateTime("CheqDate", C1DChequeDate.Value)
                Else
                    SysVar.TReceiptsTable.PutDateTime("CheqDate", Now.Date)
                End If
                SysVar.TReceiptsTable.PutString("PayType", CmbPayType.Text.ToString.ToUpper)
                SysVar.TReceiptsTable.PutInt64("TransNo", nPayNUM)
                SysVar.TReceiptsTable.PutString("CheqNo", txtCheqNo.Text.ToString.Trim.ToUpper)
                SysVar.TReceiptsTable.PutString("Notes", txtNotes.Text.ToString.Trim)
                SysVar.TReceiptsTable.PutString("PaidBy", txtPaidBy.Text.ToString.Trim)
                ' The header carries the full amount received, including any part accepted as a
                ' deposit.
                SysVar.TReceiptsTable.PutDouble("Amount", C1NAmount.Value)
                SysVar.TReceiptsTable.PutString("CustName", txtCustName.Text.ToString.Trim)
                SysVar.TReceiptsTable.Post()
                ' Each record is unlocked right after its Post, using the row id of the record
                ' just written.
                SysVar.TReceiptsTable.Unlock(SysVar.TReceiptsTable.CurrentRow.RowId)

                For liCnt2 = 0 To nRowCnt
                    ' Rows whose APPLY is zero write nothing.
                    nRcPayAmt = DbGPay.Item(liCnt2, 4)
                    If nRcPayAmt <> 0 Then

                        nBalAmt = nRcPayAmt
                        ' The transaction row stores the payment as a negative Total, so
                        ' LoadData's sum nets it off the invoice. The offset row gets the positive
                        ' amount back, as a Decimal.
                        nRcPayAmt = nRcPayAmt * -1

                        'WRITE IT TO TRANSACTION FILE
                        '*****************************************                   
                        SysVar.TTransTable.Insert()
                        SysVar.TTransTable.PutString("Cust_Id", cCustCode.ToString.Trim.ToUpper)
                        SysVar.TTransTable.PutInt64("TransNo", nPayNUM)
                        SysVar.TTransTable.PutString("TransType", "P")
                        If C1DTransDate.ValueIsDbNull = False Then
                            SysVar.TTransTable.PutDateTime("TransDate", C1DTransDate.Value)
                        Else
                            SysVar.TTransTable.PutDateTime("TransDate", Now.Date)
                        End If
                        SysVar.TTransTable.PutInt64("Invoice", DbGPay.Item(liCnt2, 0))
                        SysVar.TTransTable.PutDouble("Gst", 0)
                        SysVar.TTransTable.PutDouble("Pst", 0)
                        SysVar.TTransTable.PutDouble("OtherTax1", 0)
                        SysVar.TTransTable.PutDouble("Total", nRcPayAmt)
                        SysVar.TTransTable.PutString("PayType", CmbPayType.Text.ToString.ToUpper)
                        SysVar.TTransTable.PutString("CheqNo", txtCheqNo.Text.ToString.Trim.ToUpper)
                        If C1DChequeDate.ValueIsDbNull = False Then
                            SysVar.TTransTable.PutDateTime("CheqDate", C1DChequeDate.Value)
                        Else
                            SysVar.TTransTable.PutDateTime("CheqDate", Now.Date)
                        End If
                        SysVar.TTransTable.PutString("Notes", txtNotes.Text.ToString.Trim)
                        SysVar.TTransTable.Post()
                        SysVar.TTransTable.Unlock(SysVar.TTransTable.CurrentRow.RowId)

                        'Update Offset table
                        '********************
                        SysVar.TOffSetTable.Insert()
                        SysVar.TOffSetTable.PutString("Cust_ID", cCustCode.ToString.Trim.ToUpper)
                        SysVar.TOffSetTable.PutInt64("TransNo", nPayNUM)
                        SysVar.TOffSetTable.PutString("TransType", "P")
                        If C1DTransDate.ValueIsDbNull = False Then
                            SysVar.TOffSetTable.PutDateTime("TransDate", C1DTransDate.Value)
                        Else
                            SysVar.TOffSetTable.PutDateTime("TransDate", Now.Date)
                        End If
                        SysVar.TOffSetTable.PutInt64("Invoice", DbGPay.Item(liCnt2, 0))
                        SysVar.TOffSetTable.PutDouble("Amount", CType((nRcPayAmt * -1), Decimal))
                        SysVar.TOffSetTable.PutBoolean("Posted", False)
                        SysVar.TOffSetTable.PutString("LineType", "PAY")
                        SysVar.TOffSetTable.Post()
                        SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)

                        'Find a Invoice
                        '***************        
                        If SysVar.TInvoiceTable.Find("INVOICE:" & CStr(Val(DbGPay.Item(liCnt2, 0))), "INVOICE_INVOICE", False, False) Then

                            'Update Amount Paid and Outstanding
                            '***********************************
                            If DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice Header Record") Then
                                'Is it Paid COMPLETELY - or PARTIAL
                                '********************************** 
                                nBalAmt += DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Amt_Paid")
                                ' Amt_Paid grows by the applied amount. Example: Total 200.00,
                                ' Amt_Paid 120.00 and an apply of 79.97 give 199.97, which is
                                ' below Total, so OutStand becomes 0.03. That is within 0.05, so
                                ' the invoice is closed as PAID with Amt_Paid set to 200.00.
                                nBalAmt = Math.Round(nBalAmt, 2)
                                SysVar.TInvoiceTable.PutDouble("Amt_Paid", nBalAmt)

                                ' Paying Total or more caps Amt_Paid at Total, zeroes OutStand and
                                ' marks the invoice PAID. A bad-debt invoice also gets BDPaid set
                                ' to the transaction date.
                                If nBalAmt >= DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total") Then
                                    nBalAmt = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total")
                                    SysVar.TInvoiceTable.PutDouble("Amt_Paid", nBalAmt)
                                    SysVar.TInvoiceTable.PutDouble("OutSTand", 0)
                                    SysVar.TInvoiceTable.PutString("Status", "PAID")
                                    If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "BadDebt") Then
                                        If C1DTransDate.ValueIsDbNull = False Then
                                            SysVar.TInvoiceTable.PutDateTime("BDPaid", C1DTransDate.Value)
                                        Else
                                            SysVar.TInvoiceTable.PutDateTime("BDPaid", Now.Date)
                                        End If
                                    End If
                                Else
                                    nBalAmt = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total") - nBalAmt
                                    nBalAmt = Math.Round(nBalAmt, 2)
                                    SysVar.TInvoiceTable.PutDouble("OutStand", nBalAmt)

                                    ' A remainder of 0.05 or less is written off by closing the
                                    ' invoice. A larger remainder leaves Status as DUE with the
                                    ' reduced OutStand.
                                    If nBalAmt <= 0.05 Then
                                        nBalAmt = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total")
                                        SysVar.TInvoiceTable.PutDouble("Amt_Paid", nBalAmt)
                                        SysVar.TInvoiceTable.PutDouble("OutSTand", 0)
                                        SysVar.TInvoiceTable.PutString("Status", "PAID")
                                        If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "BadDebt") Then
                                            If C1DTransDate.ValueIsDbNull = False Then
                                                SysVar.TInvoiceTable.PutDateTime("BDPaid", C1DTransDate.Value)
                                            Else
                                                SysVar.TInvoiceTable.PutDateTime("BDPaid", Now.Date)
                                            End If
                                        End If
                                    Else
                                        SysVar.TInvoiceTable.PutString("Status", "DUE")
                                    End If

                                End If
                                ' DatePaid is stamped with today's date, not the transaction date,
                                ' on every invoice this payment touches.
                                SysVar.TInvoiceTable.PutDateTime("DatePaid", Now.Date)
                                SysVar.TInvoiceTable.Post()
                                SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
                            End If

                        End If
                    End If
                Next liCnt2
                Exit While
            End While

            'UPDATE CUSTOMER TABLE
            '*********************
            SysFunc.UpdateCreditLimit(cCustCode.ToString)

            ' The receipt print is given only the payment number.
            If MsgBox("Print Payment Receipt?", MsgBoxStyle.YesNo, "Print Receipt") = MsgBoxResult.Yes Then
                Dim Prints As New PrPayRec(nPayNUM)
                Prints.ShowDialog(Me)
                Prints.Dispose()
            End If

            lPaid = Nothing
            nPayNUM = Nothing
            Cursor.Current = Cursors.Default
            'RESET AND GO BACK TO BEGINNING
            '*******************************
            EnableDisAble(True)
            ' Returns to entry mode with the same reset as Cancel. The customer stays selected, so
            ' another payment for them needs only a new amount and Distribute.
            C1NAmount.Value = 0
            dsInv.Clear()
            DbGPay.Refresh()
            LblOwe.Text = "Total Outstanding: "
            lblApply.Text = "$0.00"
            nToApply = 0
            nApplied = 0
            lblApplied.Text = "$0.00"

            'Go back at FIRST FIELD
            '***********************
            txtCustName.Focus()

        Else
            ' With no rows or no amount, nothing is posted and Post is enabled again.
            btnPost.Enabled = True
        End If

        'Clean UP
        '*********
        nRowCnt = Nothing
        liCnt2 = Nothing
        nRcPayAmt = Nothing
        nBalAmt = Nothing
        cRecStr = Nothing

    End Sub

    ''' <summary>
    ''' Drops the distribution without writing anything. The grid rows, totals and amount are
    ''' cleared and the form returns to entry mode, while the selected customer and payment details
    ''' stay.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'RESET AND GO BACK TO BEGINNING
        '*******************************
        EnableDisAble(True)
        C1NAmount.Value = 0
        dsInv.Clear()
        DbGPay.Refresh()
        LblOwe.Text = "Total Outstanding: "
        lblApply.Text = "$0.00"
        nToApply = 0
        nApplied = 0
        lblApplied.Text = "$0.00"

        'Go back at FIRST FIELD
        '***********************
        txtCustName.Focus()

    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        'Exit
        '*****
        Me.Close()

    End Sub

    ''' <summary>
    ''' Distributes the amount over the rows in grid order, clearing every APPLY first. Each row
    ''' takes its full OUTSTAND while the rest covers it; the first row that does not fit takes what
    ''' is left, and the loop stops. Example: 150.00 over rows of 100.00 and 80.00 gives 100.00 and
    ''' 50.00, leaving 0.00 unapplied.
    ''' </summary>
    Private Sub btnPayAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPayAll.Click
        'Pay all Outstanding Not Allocated
        '*********************************
        Dim nRowCnt, liCnt2 As Integer
        Dim nPayAmt As Double

        nRowCnt = DbGPay.Splits.Item(0).Rows.Count
        nRowCnt -= 1

        If nRowCnt >= 0 And C1NAmount.Value > 0 Then
            'clear all first
            '**************
            For liCnt2 = 0 To nRowCnt
                DbGPay.Item(liCnt2, 4) = 0
                DbGPay.Update()
            Next liCnt2
            lblApply.Text = Format(C1NAmount.Value, "$###,###,##0.00")
            nToApply = C1NAmount.Value
            nApplied = 0
            lblApplied.Text = "$0.00"

            For liCnt2 = 0 To nRowCnt
                nPayAmt = DbGPay.Item(liCnt2, 3)
                ' A negative OUTSTAND is always <= nToApply. A credit row therefore takes its full
                ' negative amount and raises what is left for later rows.
                If nPayAmt <= nToApply Then
                    DbGPay.Item(liCnt2, 4) = nPayAmt
                    nToApply -= nPayAmt
                    nApplied += nPayAmt
                    DbGPay.Update()
                Else
                    DbGPay.Item(liCnt2, 4) = nToApply
                    nApplied += nToApply
                    nToApply = 0
                    DbGPay.Update()
                    Exit For
                End If
                If nToApply = 0 Then
                    Exit For
                End If
            Next liCnt2
            nApplied = Math.Round(nApplied, 2)
            nToApply = Math.Round(nToApply, 2)
            lblApply.Text = Format(nToApply, "$###,###,##0.00")
            lblApply.Refresh()
            lblApplied.Text = Format(nApplied, "$###,###,##0.00")
            lblApplied.Refresh()

        End If
        'clean up
        nRowCnt = Nothing
        liCnt2 = Nothing
        nPayAmt = Nothing

    End Sub

    ''' <summary>
    ''' Toggles the selected row. An empty APPLY gets the row's OUTSTAND, or only the unapplied rest
    ''' if that is smaller; a filled APPLY is cleared and its amount returned to nToApply. Example:
    ''' with 50.00 left and OUTSTAND 80.00, APPLY becomes 50.00 and nothing is left, and pressing
    ''' again clears it and restores 50.00.
    ''' </summary>
    Private Sub btnPayOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPayOne.Click
        'Pay Selected Balance
        '*********************
        Dim nPayAmt As Double

        If C1NAmount.Value > 0 Then
            ' Bookmark is the current grid row. A negative value means no row is current, and only
            ' the labels are refreshed.
            If DbGPay.Bookmark >= 0 Then
                nPayAmt = Val(DbGPay.Item(DbGPay.Bookmark, 3))
                'see if amount is 0 or something in it to remove / clear
                '********************************************************
                If Val(DbGPay.Item(DbGPay.Bookmark, 4)) = 0 Then
                    If nPayAmt <= nToApply Then
                        DbGPay.Item(DbGPay.Bookmark, 4) = nPayAmt
                        nToApply -= nPayAmt
                        nApplied += nPayAmt
                        DbGPay.Update()
                    Else
                        DbGPay.Item(DbGPay.Bookmark, 4) = nToApply
                        nApplied += nToApply
                        nToApply = 0
                        DbGPay.Update()
                    End If
                Else
                    'reset balance

                    nPayAmt = Val(DbGPay.Item(DbGPay.Bookmark, 4))
                    DbGPay.Item(DbGPay.Bookmark, 4) = 0
                    nToApply += nPayAmt
                    nApplied -= nPayAmt
                    DbGPay.Update()
                End If
                nPayAmt = Nothing
            End If
            nApplied = Math.Round(nApplied, 2)
            nToApply = Math.Round(nToApply, 2)
            lblApply.Text = Format(nToApply, "$###,###,##0.00")
            lblApply.Refresh()
            lblApplied.Text = Format(nApplied, "$###,###,##0.00")
            lblApplied.Refresh()
            DbGPay.Focus()
        Else
            MsgBox("No Payment Amount entered! Please Enter amount of Payment", MsgBoxStyle.Critical, "Total Payment Amount")
        End If

    End Sub

    Private Sub txtSchCustCode_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSchCustCode.DoubleClick
        'Browse Customer file
        '*********************
        LookCustomer()

    End Sub

    Private Sub txtSchCustCode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSchCustCode.KeyDown
        'func key press LOOK UP
        '**********************
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If
    End Sub

    ''' <summary>
    ''' Looks up the typed code when focus leaves the box. cCustCode is cleared first and set only
    ''' on a match, so it never keeps a code that failed the Find. An unknown code opens the lookup
    ''' and cancels validation, which keeps focus in the box. A blank code only shows a message and
    ''' lets focus move on.
    ''' </summary>
    Private Sub txtSchCustCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchCustCode.Validating
        'check customer code
        '********************
        Dim cQuickCust As String

        cQuickCust = txtSchCustCode.Text.ToString.ToUpper.Trim
        cCustCode = ""

        'MAKE SURE KEY IS ON FOR FIND - not in LOOK UP OR LAST NAME KEY HIT
        '******************************************************************
        If cQuickCust.ToString.Length > 0 Then
            If cQuickCust.ToString.Length < 20 Then
                cQuickCust = SysFunc.FillInSpace(cQuickCust.ToString, 20)
            End If
            If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(cQuickCust.ToString), "CUSTOMER_CUSTID", False, False) Then
                cCustCode = cQuickCust.ToString
                PostCust()
                QuickTot()
            Else
                'no Key found but something in it
                '*********************************
                LookCustomer()
                e.Cancel = True
            End If
        Else
            MsgBox("Blank Customer Code.", MsgBoxStyle.Critical, "Customer Code Validation")
        End If
        cQuickCust = Nothing

    End Sub

    ''' <summary>
    ''' Enter is turned into Tab so keyboard entry moves from field to field, and the Enter key
    ''' itself is marked handled.
    ''' </summary>
    Private Sub PayInv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        'reset screen for FINANCIAL SHORT CUTS
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Performs the same toggle as btnPayOne_Click, without moving focus back to the grid
    ''' afterwards.
    ''' </summary>
    Private Sub DbGPay_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGPay.DoubleClick
        'toggle whether to Pay or Not to Pay
        '*************************************
        Dim nPayAmt As Double

        If C1NAmount.Value > 0 Then
            If DbGPay.Bookmark >= 0 Then
                nPayAmt = Val(DbGPay.Item(DbGPay.Bookmark, 3))
                'see if amount is 0 or something in it to remove / clear
                '********************************************************
                If Val(DbGPay.Item(DbGPay.Bookmark, 4)) = 0 Then
                    If nPayAmt <= nToApply Then
                        DbGPay.Item(DbGPay.Bookmark, 4) = nPayAmt
                        nToApply -= nPayAmt
                        nApplied += nPayAmt
                        DbGPay.Update()
                    Else
                        DbGPay.Item(DbGPay.Bookmark, 4) = nToApply
                        nApplied += nToApply
                        nToApply = 0
                        DbGPay.Update()
                    End If
                Else
                    'reset balance
                    '**************
                    nPayAmt = Val(DbGPay.Item(DbGPay.Bookmark, 4))
                    DbGPay.Item(DbGPay.Bookmark, 4) = 0
                    nToApply += nPayAmt
                    nApplied -= nPayAmt
                    DbGPay.Update()
                End If
                nPayAmt = Nothing
            End If
            nApplied = Math.Round(nApplied, 2)
            nToApply = Math.Round(nToApply, 2)
            lblApply.Text = Format(nToApply, "$###,###,##0.00")
            lblApply.Refresh()
            lblApplied.Text = Format(nApplied, "$###,###,##0.00")
            lblApplied.Refresh()
        Else
            MsgBox("No Payment Amount entered! Please Enter amount of Payment", MsgBoxStyle.Critical, "Total Payment Amount")
        End If

    End Sub

    ''' <summary>
    ''' Checks a typed APPLY value before the grid accepts it. BeforeColEdit has already returned
    ''' the old value to nToApply, so the new amount is checked against the full OUTSTAND and
    ''' against that enlarged rest. For credit rows, where both values are negative, the limit is
    ''' reversed: -60.00 against an OUTSTAND of -50.00 is rejected.
    ''' </summary>
    Private Sub DbGPay_BeforeColUpdate(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.BeforeColUpdateEventArgs) Handles DbGPay.BeforeColUpdate
        'pay specified amount to row outstanding balance of Invoice
        '***********************************************************
        Dim nPayAmt, nBalAmt As Double

        Try
            'get POINTER VALUE FOR amount entered
            '*************************************
            nPayAmt = Val(e.OldValue)
            If C1NAmount.Value > 0 Then
                If DbGPay.Bookmark >= 0 Then
                    'get total amount to apply BALANCE
                    '*********************************
                    nBalAmt = Val(DbGPay.Item(DbGPay.Bookmark, 3))
                    nPayAmt = Val(e.Column.DataColumn.Value)

                    nBalAmt = Math.Round(nBalAmt, 2)
                    nPayAmt = Math.Round(nPayAmt, 2)

                    If nPayAmt <> 0 Then
                        If nPayAmt < 0 And nBalAmt < 0 Then
                            If nPayAmt < nBalAmt Then
                                MsgBox("Amount Entered greater then Amount Outstanding!", MsgBoxStyle.Critical, "Amount Entered Validation")
                                e.Cancel = True
                            ElseIf nPayAmt > nToApply Then
                                MsgBox("Amount Entered greater then Amount left to apply!", MsgBoxStyle.Critical, "Amount Entered Validation")
                                e.Cancel = True
                            Else
                                nToApply -= nPayAmt
                                nApplied += nPayAmt
                            End If
                        Else
                            If nPayAmt > nBalAmt Then
                                MsgBox("Amount Entered greater then Amount Outstanding!", MsgBoxStyle.Critical, "Amount Entered Validation")
                                e.Cancel = True
                            ElseIf nPayAmt > nToApply Then
                                MsgBox("Amount Entered greater then Amount left to apply!", MsgBoxStyle.Critical, "Amount Entered Validation")
                                e.Cancel = True
                            Else
                                nToApply -= nPayAmt
                                nApplied += nPayAmt
                            End If
                        End If
                    End If
                    ' On rejection, the old value is taken back out of nToApply, undoing
                    ' BeforeColEdit so the totals match the unchanged cell. Example: with 50.00
                    ' left and a cell of 30.00, starting the edit gives 80.00; entering 90.00
                    ' against OUTSTAND 100.00 is rejected, and 80.00 minus 30.00 restores 50.00.
                    If e.Cancel Then
                        nToApply -= Val(e.OldValue)
                        nApplied += Val(e.OldValue)
                    End If
                    nPayAmt = Nothing
                    nBalAmt = Nothing
                End If
                nApplied = Math.Round(nApplied, 2)
                nToApply = Math.Round(nToApply, 2)
                lblApply.Text = Format(nToApply, "$###,###,##0.00")
                lblApply.Refresh()
                lblApplied.Text = Format(nApplied, "$###,###,##0.00")
                lblApplied.Refresh()
            Else
                ' With no amount entered, every edit is rejected.
                e.Cancel = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error in Amount Entered")
        End Try

    End Sub

    ''' <summary>
    ''' Builds the outstanding list for the current customer. Only when LoadData finds rows does it
    ''' switch to distribution mode, after which the amount can no longer change.
    ''' </summary>
    Private Sub btnDistribute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDistribute.Click
        'prime the outstanding file 
        '***************************
        Dim lLoadFile As Boolean

        If C1NAmount.Value > 0 Then
            LblOwe.Text = "Total Outstanding:"
            lblApplied.ResetText()
            lblApply.ResetText()
            lLoadFile = LoadData()
            If lLoadFile Then
                EnableDisAble(False)
            Else
                EnableDisAble(True)
            End If
        Else
            MsgBox("Please Enter Amount to Apply (Distribute)", MsgBoxStyle.Critical, "Distribute Payment")
        End If

        'clean up
        '********
        lLoadFile = Nothing

    End Sub

    Private Sub txtCustName_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustName.DoubleClick
        'Browse Customer file
        '*********************
        LookCustName()

    End Sub

    Private Sub txtCustName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustName.KeyDown
        'func key press LOOK UP
        '**********************
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustName()
        End If

    End Sub

    ''' <summary>
    ''' Finds the customer by company name when the name differs from the current record. The name
    ''' is uppercased, padded to 50 characters and compared with the current record's Company, so a
    ''' name already shown from a code lookup does not trigger another Find. If nothing matches, the
    ''' name lookup opens and ValidateCustName rechecks the picked name; validation is cancelled
    ''' only when that still finds nothing.
    ''' </summary>
    Private Sub txtCustName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCustName.Validating
        'check customer Name
        '********************
        Dim cQuickCust As String

        cQuickCust = txtCustName.Text.ToString.ToUpper.Trim

        'MAKE SURE KEY IS ON FOR FIND - not in LOOK UP OR LAST NAME KEY HIT
        '******************************************************************
        If cQuickCust.ToString.Length > 0 Then
            If cQuickCust.ToString.Length < 50 Then
                cQuickCust = SysFunc.FillInSpace(cQuickCust.ToString, 50)
            End If
            If DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.ToUpper() <> cQuickCust.ToString Then
                If SysVar.TCustomerTable.Find("COMPANY:" & SysFunc.PrepareStr(cQuickCust.ToString), "CUSTOMER_COMPANY", False, False) Then
                    cCustCode = DBFOpen.GetStrData(SysVar.TCustomerTable, "Cust_Id").ToString
                    PostCust()
                    QuickTot()
                Else
                    'no Key found but something in it
                    '*********************************
                    LookCustName()
                    ' LookCustName has put any picked name into the box, and ValidateCustName
                    ' reads that text again.
                    If ValidateCustName() Then
                        MsgBox("Customer Name NOT on File.", MsgBoxStyle.Critical, "Customer Name Validation")
                        e.Cancel = True
                    End If
                End If
            End If
        End If
        cQuickCust = Nothing

    End Sub

    ''' <summary>
    ''' Returns True, after showing its own message, when the name in the box matches no customer.
    ''' It returns False when the name matches, is blank, or is already the current record. On a
    ''' match it selects that customer the same way txtCustName_Validating does.
    ''' </summary>
    Private Function ValidateCustName() As Boolean
        Dim cQuickCust As String

        ValidateCustName = False

        cQuickCust = txtCustName.Text.ToString.ToUpper.Trim

        'MAKE SURE KEY IS ON FOR FIND - not in LOOK UP OR LAST NAME KEY HIT
        '******************************************************************
        If cQuickCust.ToString.Length > 0 Then
            If cQuickCust.ToString.Length < 50 Then
                cQuickCust = SysFunc.FillInSpace(cQuickCust.ToString, 50)
            End If
            If DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.ToUpper() <> cQuickCust.ToString Then
                If SysVar.TCustomerTable.Find("COMPANY:" & SysFunc.PrepareStr(cQuickCust.ToString), "CUSTOMER_COMPANY", False, False) Then
                    cCustCode = DBFOpen.GetStrData(SysVar.TCustomerTable, "Cust_Id").ToString
                    PostCust()
                    QuickTot()
                Else
                    'no Key found but something in it
                    '***********************************
                    MsgBox("Customer Name NOT on File.", MsgBoxStyle.Critical, "Customer Name Validation")
                    ValidateCustName = True
                End If
            End If
        End If
        cQuickCust = Nothing

    End Function

    ''' <summary>
    ''' Shows errors the grid raises from cell entry in a message box and marks them handled.
    ''' </summary>
    Private Sub DbGPay_Error(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ErrorEventArgs) Handles DbGPay.Error
        'Catch the Error
        '****************
        MsgBox(e.Exception.Message, MsgBoxStyle.Critical, "Error in Amount Entered")
        e.Handled = True

    End Sub

    ''' <summary>
    ''' When a cell edit starts, the row's current APPLY is taken out of the applied total and
    ''' returned to the rest, so BeforeColUpdate can check the new entry as if the cell were empty.
    ''' Column 4 is used whichever cell is being edited.
    ''' </summary>
    Private Sub DbGPay_BeforeColEdit(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.BeforeColEditEventArgs) Handles DbGPay.BeforeColEdit

        'Remove balance
        '**************
        Dim nPayAmt As Double

        nPayAmt = 0
        nPayAmt = Val(DbGPay.Item(DbGPay.Bookmark, 4))
        nToApply += nPayAmt
        nApplied -= nPayAmt
        nApplied = Math.Round(nApplied, 2)
        nToApply = Math.Round(nToApply, 2)

        nPayAmt = Nothing

    End Sub

End Class
