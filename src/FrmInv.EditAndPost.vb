' Shows one invoice header record at a time and drives moving between invoices, editing, printing
' and posting them. LoadInvRec is the refresh path: handlers that move the invoice table cursor,
' or get OK back from a child dialog, re-find the invoice and call it. The other handlers then
' read the invoice number, status and void flag back from the labels it filled, not from the
' table. PromptPost runs before navigating, exiting, adding, searching or printing, so an OPEN
' invoice is offered for posting. Posting sums the detail lines, writes one transaction row plus
' negated offset rows, and marks the header CLOSED.
Imports C1.Win.C1Report
Imports C1.C1Report
Imports System.Math
Partial Public Class FrmInv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the display labels from the invoice row under the SysVar.TInvoiceTable cursor. Billing
    ''' fields come from the matching customer row, and the outstanding balance is rebuilt from
    ''' transaction rows. The listed labels are cleared first, so they carry nothing from the
    ''' previously shown invoice when the customer lookup fails or the routine exits early.
    ''' </summary>
    Private Sub LoadInvRec()

        lblVoid.Visible = False
        lblBadDebt.Visible = False
        LblSalesMan.ResetText()
        llEMail.Visible = False
        lblPaid.ResetText()
        lblCust_ID.ResetText()
        lblBName.ResetText()
        lblBAddr1.ResetText()
        lblBAddr2.ResetText()
        lblBCity.ResetText()
        lblBProvince.ResetText()
        lblBPostalCode.ResetText()
        lblPhone.ResetText()
        lblFax.ResetText()
        lblbAtten.ResetText()
        lblEmpCode.ResetText()
        lblBCountry.ResetText()

        lblSName.ResetText()
        lblSAddr1.ResetText()
        lblSAddr2.ResetText()
        lblSCity.ResetText()
        lblSProvince.ResetText()
        lblSPostalCode.ResetText()
        lblSAtten.ResetText()
        lblSCountry.ResetText()
        LblSalesMan.ResetText()

        lblGstText.ResetText()
        lblPstText.ResetText()
        lblPstAmount.ResetText()
        lblHandShip.ResetText()
        lblTotal.ResetText()
        lblGstAmount.ResetText()
        lblRemarks.ResetText()

        lblInvoice.ResetText()
        lblInvDate.ResetText()
        lblDueDate.ResetText()
        lblPosted.ResetText()
        LblSalesMan.ResetText()
        lblOutStand.ResetText()


        ' Each tax caption comes from system settings with a colon appended, and a blank setting
        ' falls back to the built-in caption. Because this runs before the cursor check below, the
        ' captions are set even when no invoice is shown.
        If SysVar.iGstText.ToString.Trim.Length > 0 Then
            lblGstText.Text = SysVar.iGstText.ToString.Trim & ":"
        Else
            lblGstText.Text = "Federal Sales Tax:"
        End If

        If SysVar.iPstText.ToString.Trim.Length > 0 Then
            lblPstText.Text = SysVar.iPstText.ToString.Trim & ":"
        Else
            lblPstText.Text = "State/Provincial Sales Tax:"
        End If

        ' When the cursor is off either end of the table, for example on an empty invoice table,
        ' the form is left cleared.
        If SysVar.TInvoiceTable.EndOfTable = True Or SysVar.TInvoiceTable.StartOfTable = True Then Exit Sub
        Dim cCustNum As String = ""
        Dim nOutstand As Double = 0
        Dim nInvNum As Long = 0

        ' Reapplies the index held in cIndex, which FrmInv_Load sets to INVOICE_INVOICE, so the
        ' MoveBy steps in the navigation handlers follow that order.
        SysVar.TInvoiceTable.ActiveIndex = cIndex.ToString
        cCustNum = DBFOpen.GetStrData(SysVar.TInvoiceTable, "CUST_ID").ToString
        ' The customer key is trimmed and upper-cased. When it is shorter than 20 characters it is
        ' passed through SysFunc.FillInSpace with width 20 before being used as the
        ' CUSTOMER_CUSTID search key.
        cCustNum = cCustNum.ToString.Trim.ToUpper
        If cCustNum.ToString.Length < 20 Then
            cCustNum = SysFunc.FillInSpace(cCustNum.ToString, 20)

        End If

        ' When no customer matches, the billing labels and lblCust_ID stay empty, and an empty
        ' lblCust_ID makes mnuEditCustomer_Click do nothing. The e-mail link is shown only when
        ' the customer's EMail field is not blank.
        If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(cCustNum.ToString), "CUSTOMER_CUSTID", False, False) Then
            lblCust_ID.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "CUST_ID").ToString.Trim
            lblBName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            lblBAddr1.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr1").ToString.Trim
            lblBAddr2.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr2").ToString.Trim
            lblBCity.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "City").ToString.Trim
            lblBProvince.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Province").ToString.Trim
            lblBPostalCode.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "PostalCode").ToString.Trim
            lblPhone.Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone").ToString)
            lblFax.Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Fax").ToString)
            lblbAtten.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim
            ' The invoice's own EmpCode replaces this value below, so the employee code finally
            ' shown is the invoice's.
            lblEmpCode.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "EmpCode").ToString.Trim
            lblBCountry.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Country").ToString.Trim
            If DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail").ToString.Trim.Length > 0 Then
                llEMail.Visible = True
                llEMail.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail").ToString.Trim
            End If

        End If


        ' Shipping fields come from the invoice row itself, not from the customer.
        lblSName.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "SName").ToString.Trim
        lblSAddr1.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "SAddr1").ToString.Trim
        lblSAddr2.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "SAddr2").ToString.Trim
        lblSCity.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "SCity").ToString.Trim
        lblSProvince.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "SProvince").ToString.Trim
        lblSPostalCode.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "SPostalCode").ToString.Trim
        lblSAtten.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "SAtten").ToString.Trim
        lblSCountry.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "SCountry").ToString.Trim

        lblPONum.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "PONum").ToString.Trim
        lblEmpCode.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "EmpCode").ToString
        LblSalesMan.Text = SysFunc.GetEmployeeName(DBFOpen.GetStrData(SysVar.TInvoiceTable, "EmpCode").ToString).ToString
        ' The amount mask adds thousands separators and two decimals, so 1234.5 shows as
        ' $1,234.50.
        lblTotal.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total"), "$###,###,##0.00")
        lblGstAmount.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Gst"), "$###,###,##0.00")
        lblPstAmount.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Pst"), "$###,###,##0.00")
        lblHandShip.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "HandShip"), "$###,###,##0.00")
        lblInvTotal.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "InvTotal"), "$###,###,##0.00")
        ' The stored OutStand value is overwritten below by the balance recomputed from
        ' transactions.
        lblOutStand.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OutStand"), "$###,###,##0.00")

        lblRemarks.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Remarks").ToString
        lblPaid.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Status").ToString.Trim

        ' The invoice number is kept both as label text, which the menu handlers read back with
        ' Val, and in nInvNum for the transaction search.
        lblInvoice.Text = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")
        nInvNum = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")

        If SysVar.TInvoiceTable.Get("InvDate").IsNull Then
            lblInvDate.Text = "Invoice Date: "
        Else
            lblInvDate.Text = "Invoice Date: " & Format(SysVar.TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
        End If

        If SysVar.TInvoiceTable.Get("DueDate").IsNull Then
            lblDueDate.Text = "Due Date: "
        Else
            lblDueDate.Text = "Due Date: " & Format(SysVar.TInvoiceTable.Get("DueDate").Value, "MMM dd, yyyy")
        End If


        ' Handlers compare this status text, trimmed and upper-cased, to OPEN and CLOSED to decide
        ' whether posting is offered and whether editing is allowed.
        lblPosted.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "InvStat").ToString

        ' Label visibility doubles as state: handlers test lblVoid.Visible to block printing and
        ' posting and to force VIEW access.
        If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "Void") Then lblVoid.Visible = True
        If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "BadDebt") Then lblBadDebt.Visible = True


        ' Need to Set outstanding here
        nOutstand = 0
        SysVar.TTransTable.ActiveIndex = "TRANS_INVOICE"
        If SysVar.TTransTable.Find("INVOICE:" & nInvNum, "TRANS_INVOICE", False, False) Then
            Do While DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice") = nInvNum And
                   SysVar.TTransTable.EndOfTable = False
                If DBFOpen.GetStrData(SysVar.TTransTable, "TransType") = "D" Then
                    nOutstand = nOutstand - DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                Else
                    nOutstand = nOutstand + DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                End If
                SysVar.TTransTable.Next()
            Loop
        End If
        lblOutStand.Text = Format(nOutstand, "$###,###,##0.00")

        ' Clean

        cCustNum = Nothing
        nOutstand = 0
        nInvNum = 0

    End Sub


    ''' <summary>
    ''' Offers posting only when the displayed status is OPEN. mnuPostInvoice_Click still makes its
    ''' own checks and asks Yes/No, so answering No just lets the caller carry on.
    ''' </summary>
    Private Sub PromptPost(sender As Object, e As Object)
        If lblPosted.Text.ToString.Trim.ToUpper = "OPEN" Then mnuPostInvoice_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Each activation pumps pending window messages and forces a full garbage collection.
    ''' </summary>
    Private Sub FrmInv_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Application.DoEvents()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Sets the invoice index and positions on nStartInv when it is positive, otherwise on the last
    ''' invoice, then fills the form.
    ''' </summary>
    Private Sub FrmInv_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        cIndex = "INVOICE_INVOICE"
        SysVar.TInvoiceTable.ActiveIndex = cIndex.ToString
        If nStartInv > 0 Then
            SysVar.TInvoiceTable.Find("INVOICE:" & nStartInv, "INVOICE_INVOICE", False, False)
        Else
            SysVar.TInvoiceTable.Last()
        End If
        LoadInvRec()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Enter is swallowed and replaced by a Tab keystroke, so Enter moves focus to the next
    ''' control.
    ''' </summary>
    Private Sub FrmInv_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Stepping past the last row moves back one, so the last invoice stays displayed instead of
    ''' LoadInvRec's cleared form.
    ''' </summary>
    Private Sub mnuNext_Click(sender As Object, e As System.EventArgs) Handles mnuNext.Click
        PromptPost(sender, e)
        SysVar.TInvoiceTable.MoveBy(1)
        If SysVar.TInvoiceTable.EndOfTable Then
            SysVar.TInvoiceTable.MoveBy(-1)
        End If
        LoadInvRec()
    End Sub

    ''' <summary>
    ''' Mirrors mnuNext_Click: stepping before the first row moves forward again.
    ''' </summary>
    Private Sub mnuPrevious_Click(sender As Object, e As System.EventArgs) Handles mnuPrevious.Click
        PromptPost(sender, e)
        SysVar.TInvoiceTable.MoveBy(-1)
        If SysVar.TInvoiceTable.StartOfTable Then
            SysVar.TInvoiceTable.MoveBy(1)
        End If
        LoadInvRec()
    End Sub

    Private Sub mnuInvoiceExit_Click(sender As Object, e As System.EventArgs) Handles mnuInvoiceExit.Click
        PromptPost(sender, e)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Requires write access to screen 3. Without a license, adding is refused once the invoice
    ''' table holds more than five rows; a message is shown and a web page is opened first. With
    ''' five rows a sixth may still be added.
    ''' </summary>
    Private Sub mnuNewInvoice_Click(sender As Object, e As System.EventArgs) Handles mnuNewInvoice.Click
        If SysFunc.ScrAccess(3, "W") = False Then Exit Sub
        PromptPost(sender, e)
        If SysVar.iLicense = False Then
            If SysVar.TInvoiceTable.RowCount > 5 Then
                MsgBox("VSI - Invoicing System System Maximum Invoice reached.  DEMO SYSTEM.  Please Register system with Contoso Group.", MsgBoxStyle.Critical, "License Required")
                Process.Start("iexplore", "http://www.billing-app.example/")
                Exit Sub
            End If
        End If

        ' The header dialog opens in ADD mode with invoice 0. On OK the form jumps to the invoice
        ' number left in SysVar.iInvoiceNum and then opens the detail dialog in EDIT mode.
        Dim frmHead As New InvHead(0, "ADD")
        If frmHead.ShowDialog(Me) = DialogResult.OK Then
            ' Reload current form
            SysVar.TInvoiceTable.Find("INVOICE:" & SysVar.iInvoiceNum, "INVOICE_INVOICE", False, False)
            LoadInvRec()
            ' Now try and launch detail for entry
            Dim nInv As Long = 0
            ' The number is read from the label that LoadInvRec just filled, which ties the detail
            ' dialog to the invoice now displayed.
            nInv = Val(lblInvoice.Text.ToString)
            Dim FrmDetail As New FrmDet(nInv, "EDIT")

            If FrmDetail.ShowDialog(Me) = DialogResult.OK Then
                SysVar.TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False)
                LoadInvRec()
            End If
            FrmDetail.Dispose()
            nInv = 0
        End If
        frmHead.Dispose()

    End Sub

    ''' <summary>
    ''' Header access is EDIT only when the status is OPEN and the invoice is not void; a void flag
    ''' forces VIEW even for an OPEN invoice. On OK the form reloads the invoice numbered by
    ''' SysVar.iInvoiceNum and goes straight into detail editing, which works out its own access
    ''' again from the refreshed labels.
    ''' </summary>
    Private Sub mnuEditInvHeader_Click(sender As Object, e As System.EventArgs) Handles mnuEditInvHeader.Click
        Dim nInv As Long = 0
        If SysFunc.ScrAccess(3, "W") = False Then Exit Sub
        nInv = Val(lblInvoice.Text.ToString)
        Dim cAccess As String = "VIEW"
        If lblPosted.Text.ToString.Trim.ToUpper = "OPEN" Then cAccess = "EDIT"
        If lblVoid.Visible = True Then cAccess = "VIEW"
        Dim FrmHead As New InvHead(nInv, cAccess.ToString)
        If FrmHead.ShowDialog(Me) = DialogResult.OK Then
            nInv = SysVar.iInvoiceNum
            SysVar.TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False)
            LoadInvRec()
            mnuEditInvDetail_Click(sender, e)
        End If
        FrmHead.Dispose()
        cAccess = Nothing
        nInv = 0
    End Sub

    Private Sub mnuEditInvDetail_Click(sender As Object, e As System.EventArgs) Handles mnuEditInvDetail.Click
        Dim nInv As Long = 0
        ' Same rule as the header: any status other than OPEN, or a void invoice, opens the detail
        ' dialog in VIEW mode. For example, OPEN and void gives VIEW.
        Dim cAccess As String = "VIEW"
        If lblPosted.Text.ToString.Trim.ToUpper = "OPEN" Then cAccess = "EDIT"
        If lblVoid.Visible = True Then cAccess = "VIEW"
        If SysFunc.ScrAccess(3, "W") = False Then Exit Sub

        nInv = Val(lblInvoice.Text.ToString)
        Dim FrmDetail As New FrmDet(nInv, cAccess.ToString)
        If FrmDetail.ShowDialog(Me) = DialogResult.OK Then
            SysVar.TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False)
            LoadInvRec()
        End If
        FrmDetail.Dispose()
        nInv = 0
        cAccess = Nothing
    End Sub

    ''' <summary>
    ''' The search dialog is seeded with the current invoice number. On OK the form jumps to
    ''' whatever invoice is left in SysVar.iInvoiceNum.
    ''' </summary>
    Private Sub mnuSchByDetail_Click(sender As Object, e As System.EventArgs) Handles mnuSchByDetail.Click
        PromptPost(sender, e)
        Dim nInv As Long = 0

        nInv = Val(lblInvoice.Text.ToString)

        Dim FrmDetail As New SchInvDet(nInv)
        If FrmDetail.ShowDialog(Me) = DialogResult.OK Then
            nInv = SysVar.iInvoiceNum
            SysVar.TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False)
            LoadInvRec()
        End If
        FrmDetail.Dispose()
        nInv = 0
    End Sub

    ''' <summary>
    ''' Runs only when LoadInvRec found a customer, and needs write access to screen 2. The trimmed
    ''' ID goes to the customer editor, and on OK the same invoice is re-found so that edited
    ''' billing details appear.
    ''' </summary>
    Private Sub mnuEditCustomer_Click(sender As Object, e As System.EventArgs) Handles mnuEditCustomer.Click
        Dim Cust As String = ""
        Cust = lblCust_ID.Text.ToString.Trim
        If Cust.ToString.Length > 0 Then
            ' Lets Try and locate
            If SysFunc.ScrAccess(2, "W") = False Then Exit Sub
            Dim nInv As Long = 0
            nInv = Val(lblInvoice.Text.ToString)
            Dim frmEdit As New GenInv.CustEdit(Cust.ToString, False, "EDIT")
            If frmEdit.ShowDialog(Me) = DialogResult.OK Then
                SysVar.TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False)
                LoadInvRec()
            End If
            frmEdit.Dispose()
            nInv = 0
            ' Return to Select
        End If
        Cust = Nothing
    End Sub

    ''' <summary>
    ''' Needs a non-empty employee code and write access to screen 5. The dialog result is ignored
    ''' and the form is not refreshed, so a changed name shows only after the next LoadInvRec.
    ''' </summary>
    Private Sub mnuEditSalesMan_Click(sender As Object, e As System.EventArgs) Handles mnuEditSalesMan.Click
        Dim cEmp As String = lblEmpCode.Text.ToString.Trim
        If cEmp.ToString.Length > 0 Then
            If SysFunc.ScrAccess(5, "W") = False Then Exit Sub
            ' Lets Try and locate
            Dim frmEmp As New GenInv.EmpEdit(cEmp.ToString, False)
            frmEmp.ShowDialog(Me)
            frmEmp.Dispose()
            ' Return to Select
        End If
        cEmp = Nothing
    End Sub

    ''' <summary>
    ''' Void invoices cannot be printed. PromptPost runs before the permission check, so an open
    ''' invoice can be posted even when printing is then refused. A new empty DataSet is handed to
    ''' PrInvoice with ONE and disposed after the dialog closes.
    ''' </summary>
    Private Sub mnuPrintInvoice_Click(sender As Object, e As System.EventArgs) Handles mnuPrintInvoice.Click
        If lblVoid.Visible = True Then
            MsgBox("Void Invoice - Cannot print.", MsgBoxStyle.Information, "Print Invoice")
            Exit Sub
        End If
        PromptPost(sender, e)
        Dim nInv As Long = 0
        If SysFunc.ScrAccess(3, "W") = False Then Exit Sub
        nInv = Val(lblInvoice.Text.ToString)
        Dim dstPrint As New DataSet
        Dim FrmPrint As New PrInvoice(nInv, dstPrint, "ONE")
        FrmPrint.ShowDialog(Me)
        FrmPrint.Dispose()
        dstPrint.Dispose()
        nInv = 0
    End Sub

    ''' <summary>
    ''' Checks run in this order: write access to screen 3, void flag, CLOSED status, then a Yes/No
    ''' confirmation. Any status other than CLOSED can be posted here.
    ''' </summary>
    Private Sub mnuPostInvoice_Click(sender As Object, e As System.EventArgs) Handles mnuPostInvoice.Click
        Dim nInv As Long = 0
        If SysFunc.ScrAccess(3, "W") = False Then Exit Sub
        If lblVoid.Visible = True Then
            MsgBox("Void Invoice!", MsgBoxStyle.Critical, "Invoice Marked as Void")
            Exit Sub
        End If
        If lblPosted.Text.ToString.Trim.ToUpper = "CLOSED" Then
            MsgBox("Invoice Already Posted!", MsgBoxStyle.Critical, "Post Open Invoice")
            Exit Sub
        End If
        nInv = Val(lblInvoice.Text.ToString)
        If MsgBox("Post Invoice?", MsgBoxStyle.YesNo, "Post Open Invoice") = MsgBoxResult.No Then Exit Sub

        Cursor.Current = Cursors.WaitCursor
        Dim nSubTot As Double = 0
        Dim nLineGst As Double = 0
        Dim nLineTot As Double = 0
        Dim nLinePst As Double = 0
        Dim nLineOpx As Double = 0

        ' Sums the detail lines for the invoice and rounds each running total to two decimals
        ' after every addition. The loop ends at the first row for another invoice or at end of
        ' table. For example, LineTotal values 40.004 and 60.004 give 40.00 after the first pass
        ' and then 100.00.
        SysVar.TInvDetTable.ActiveIndex = "INVDET_INVOICE"
        If SysVar.TInvDetTable.Find("INVOICE:" & nInv, "INVDET_INVOICE", False, False) Then
            Do While DBFOpen.GetInt64Data(SysVar.TInvDetTable, "Invoice") = nInv And
                    SysVar.TInvDetTable.EndOfTable = False
                nLineTot = nLineTot + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "LineTotal")
                nLineGst = nLineGst + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Gst")
                nLinePst = nLinePst + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Pst")
                nLineOpx = nLineOpx + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherTax1")
                nSubTot = nSubTot + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "SubTot")
                nLineTot = Round(nLineTot, 2)
                nLineGst = Round(nLineGst, 2)
                nLinePst = Round(nLinePst, 2)
                nLineOpx = Round(nLineOpx, 2)
                nSubTot = Round(nSubTot, 2)
                SysVar.TInvDetTable.Next()
            Loop
        End If

        ' Posting is refused when the summed LineTotal is zero, which includes an invoice with no
        ' detail lines.
        If nLineTot = 0 Then
            ' Error - Cannot load Total
            Cursor.Current = Cursors.Default
            MsgBox("No Dollar value to Post.  Cannot Post.", MsgBoxStyle.Critical, "Post Invoice")
            Exit Sub
        End If

        ' One transaction number is taken and shared by the transaction row and by each offset row
        ' written below.
        Dim nTranNo As Long = 0
        Dim LoopTran As Boolean = True
        nTranNo = SysFunc.ReturnNextTransNo()

        ' The body runs once because both paths end with Exit Do. A failed header lock abandons
        ' posting before any row is written, and the status stays unchanged.
        Do While LoopTran = True
            SysVar.TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False)
            If DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice Header Record") = False Then
                Cursor.Current = Cursors.Default
                MsgBox("Invoice Record locked by another user. Cannot Post", MsgBoxStyle.Critical, "Post Invoice")
                Exit Do
            End If
            ' The header's handling / shipping charge is posted with the lines.
            nSubTot = Round(nSubTot + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "HandShip"), 2)
            ' For example, detail SubTot 80.00 and LineTotal 100.00 with HandShip 10.00 post an
            ' Amount of 90.00 and a Total of 110.00.
            nLineTot = Round(nLineTot + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "HandShip"), 2)

            SysVar.TTransTable.Insert()
            SysVar.TTransTable.PutString("Cust_ID", lblCust_ID.Text.ToString.Trim.ToUpper)
            SysVar.TTransTable.PutInt64("TransNo", nTranNo)
            SysVar.TTransTable.PutString("TransType", "I")
            SysVar.TTransTable.PutDateTime("TransDate", SysVar.TInvoiceTable.Get("InvDate").Value)
            SysVar.TTransTable.PutInt64("Invoice", nInv)
            SysVar.TTransTable.PutDouble("Amount", nSubTot)
            SysVar.TTransTable.PutDouble("Gst", nLineGst)
            ' Total holds the summed LineTotal plus the handling charge. This is the amount
            ' LoadInvRec adds to the outstanding balance for this non-'D' row.
            SysVar.TTransTable.PutDouble("Total", nLineTot)
            SysVar.TTransTable.PutDouble("Pst", nLinePst)
            SysVar.TTransTable.PutString("PayType", " ")
            SysVar.TTransTable.PutString("CheqNo", " ")
            SysVar.TTransTable.PutNull("CheqDate")
            SysVar.TTransTable.PutString("Notes", "Invoice Posting")
            SysVar.TTransTable.PutBoolean("Posted", False)
            SysVar.TTransTable.Post()
            SysVar.TTransTable.Unlock(SysVar.TTransTable.CurrentRow.RowId)
            ' creat offset Table Lines !!!!!!!!
            SysVar.TOffSetTable.Insert()

            SysVar.TOffSetTable.PutString("Cust_ID", lblCust_ID.Text.ToString.Trim.ToUpper)
            SysVar.TOffSetTable.PutInt64("TransNo", nTranNo)
            SysVar.TOffSetTable.PutString("TransType", "I")
            SysVar.TOffSetTable.PutDateTime("TransDate", SysVar.TInvoiceTable.Get("InvDate").Value)
            SysVar.TOffSetTable.PutInt64("Invoice", nInv)
            SysVar.TOffSetTable.PutDouble("Amount", CDbl(CDec(nSubTot * CDbl(-1))))
            SysVar.TOffSetTable.PutBoolean("Posted", False)
            SysVar.TOffSetTable.PutString("LineType", "INV")
            SysVar.TOffSetTable.Post()
            SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)

            If nLineGst <> 0 Then
                SysVar.TOffSetTable.Insert()

                SysVar.TOffSetTable.PutString("Cust_ID", lblCust_ID.Text.ToString.Trim.ToUpper)
                SysVar.TOffSetTable.PutInt64("TransNo", nTranNo)
                SysVar.TOffSetTable.PutString("TransType", "I")
                SysVar.TOffSetTable.PutDateTime("TransDate", SysVar.TInvoiceTable.Get("InvDate").Value)
                SysVar.TOffSetTable.PutInt64("Invoice", nInv)
                SysVar.TOffSetTable.PutDouble("Amount", CDbl(CDec(nLineGst * CDbl(-1))))
                SysVar.TOffSetTable.PutBoolean("Posted", False)
                SysVar.TOffSetTable.PutString("LineType", "GST")
                SysVar.TOffSetTable.Post()
                SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)
            End If

            If nLinePst <> 0 Then
                SysVar.TOffSetTable.Insert()

                SysVar.TOffSetTable.PutString("Cust_ID", lblCust_ID.Text.ToString.Trim.ToUpper)
                SysVar.TOffSetTable.PutInt64("TransNo", nTranNo)
                SysVar.TOffSetTable.PutString("TransType", "I")
                SysVar.TOffSetTable.PutDateTime("TransDate", SysVar.TInvoiceTable.Get("InvDate").Value)
                SysVar.TOffSetTable.PutInt64("Invoice", nInv)
                SysVar.TOffSetTable.PutDouble("Amount", CDbl(CDec(nLinePst * CDbl(-1))))
                SysVar.TOffSetTable.PutBoolean("Posted", False)
                SysVar.TOffSetTable.PutString("LineType", "PST")
                SysVar.TOffSetTable.Post()
                SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)
            End If

            If nLineOpx <> 0 Then
                SysVar.TOffSetTable.Insert()

                SysVar.TOffSetTable.PutString("Cust_ID", lblCust_ID.Text.ToString.Trim.ToUpper)
                SysVar.TOffSetTable.PutInt64("TransNo", nTranNo)
                SysVar.TOffSetTable.PutString("TransType", "I")
                SysVar.TOffSetTable.PutDateTime("TransDate", SysVar.TInvoiceTable.Get("InvDate").Value)
                SysVar.TOffSetTable.PutInt64("Invoice", nInv)
                SysVar.TOffSetTable.PutDouble("Amount", CDbl(CDec(nLineOpx * CDbl(-1))))
                SysVar.TOffSetTable.PutBoolean("Posted", False)
                SysVar.TOffSetTable.PutString("LineType", "OTX")
                SysVar.TOffSetTable.Post()
                SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)
            End If

            ' Marking the header CLOSED after the rows are written stops PromptPost from offering
            ' it again, makes this handler refuse it, and opens it in VIEW mode in the edit
            ' handlers.
            SysVar.TInvoiceTable.PutString("InvStat", "CLOSED")
            SysVar.TInvoiceTable.Post()
            SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
            Exit Do
        Loop

        ' Reloads the display whether or not posting went through; after a successful post the
        ' outstanding balance includes the new transaction row's Total.
        LoadInvRec()
        Cursor.Current = Cursors.Default

        nSubTot = 0

        nLineGst = 0

        nLineTot = 0

        nLinePst = 0

        nTranNo = 0
        LoopTran = False

        nInv = 0

    End Sub
End Class
