''' <summary>
''' Payables invoice entry: lists one vendor's payable invoices and adds, changes or deletes them.
''' A new invoice is DUE with nothing paid, so APPay offers it for payment.
''' </summary>
Public Class Payable

    ' cVendCode is the vendor code padded to 20, as PAYABLE stores it.
    Private cVendCode As String = ""
    ' PayId of the invoice being changed; 0 while a new invoice is entered.
    Private nPayId As Long
    ''' <summary>
    ''' Set only by CalcTot; btnSave calls CalcTot before storing these, so the totals match the
    ''' fields even when the last field edited was never validated.
    ''' </summary>
    Private nSubTot, nTotal As Double

    Private Sub LookVendor()
        ' Opens the vendor look-up with the text typed so far, so a partial code narrows the list.
        Call New LookVend(txtVendor.Text).Pick(txtVendor)
    End Sub

    ''' <summary>
    ''' Reloads the grid for cVendCode; vendor change, save and delete call it so the grid follows
    ''' the table.
    ''' </summary>
    Private Sub LoadGrid()
        ' PAYID must stay the first field, because edit and delete read it from grid column 0.
        LookCust.FillGrid(DbGPay, "SELECT PAYID, INVOICENUM, INVDATE, DUEDATE, APCODE, DESCRIPT, TOTAL, OUTSTAND, STATUS FROM PAYABLE Where VENDOR = @P ORDER BY INVDATE", "PAYABLE", "Payable", cVendCode)
    End Sub

    Private Sub LoadApCode()
        ' Fills the type list in APTYPE_APCODE order; Load calls it once, before ClearRec selects
        ' the first item.
        TAPTypeTable.ActiveIndex = "APTYPE_APCODE"
        TAPTypeTable.First()
        Do While Not TAPTypeTable.EndOfTable
            CmbApCode.Items.Add(GetStrData(TAPTypeTable, "ApCode").ToString.Trim)
            TAPTypeTable.Next()
        Loop
    End Sub

    ''' <summary>
    ''' Empties the entry fields for a new invoice, dated today and due after the default due days.
    ''' </summary>
    Private Sub ClearRec()
        ' nPayId 0 tells btnSave to insert a new row instead of updating one.
        nPayId = 0
        txtInvoice.Clear()
        txtDescript.Clear()
        C1DInvDate.Value = Now.Date
        ' If ReturnDueDays gives 30, an invoice entered today is due 30 days from today.
        C1DDueDate.Value = DateAdd(DateInterval.Day, ReturnDueDays(), Now.Date)
        If CmbApCode.Items.Count > 0 Then CmbApCode.SelectedIndex = 0
        For Each oNum As C1.Win.C1Input.C1NumericEdit In New C1.Win.C1Input.C1NumericEdit() {C1NAmount, C1NFreight, C1NOtherAmt, C1NGst, C1NPst, C1NOtherTax}
            oNum.Value = 0
        Next
        ' Refreshes both labels, which now show $0.00.
        CalcTot()
    End Sub

    ''' <summary>
    ''' SubTot is the amount before taxes (Amount + Freight + Other Amount), as PrTaxSub reads it;
    ''' Total adds the three taxes.
    ''' </summary>
    Private Sub CalcTot() Handles C1NAmount.Validated, C1NFreight.Validated, C1NOtherAmt.Validated, C1NGst.Validated, C1NPst.Validated, C1NOtherTax.Validated
        ' Example: Amount 100, Freight 10 and Other 5 give SubTot 115.00. Adding taxes of 5.75,
        ' 8.05 and 0 gives Total 128.80.
        nSubTot = Math.Round(CDbl(C1NAmount.Value) + CDbl(C1NFreight.Value) + CDbl(C1NOtherAmt.Value), 2)
        nTotal = Math.Round(nSubTot + CDbl(C1NGst.Value) + CDbl(C1NPst.Value) + CDbl(C1NOtherTax.Value), 2)
        lblSubTot.Text = "Sub Total: " & Format(nSubTot, "$###,###,##0.00")
        lblTotal.Text = "Total: " & Format(nTotal, "$###,###,##0.00")
    End Sub

    ''' <summary>
    ''' An invoice with a payment (a PAYDET row with its PayId) can no longer be changed or deleted.
    ''' </summary>
    Private Function Paid(ByVal nId As Long, ByVal cTitle As String) As Boolean
        ' Any PAYDET row with this PayId blocks the change, whatever its amount.
        If TPayDetTable.Find("PAYID:" & nId, "PAYDET_PAYID", False, False) Then
            MsgBox("Payment made on this Payable Invoice. Cannot Change or Delete!", MsgBoxStyle.Critical, cTitle)
            Return True
        End If
        Return False
    End Function

    Private Sub Payable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtVendor, "Enter Vendor Code. Press F5 or Double Click to Search")
        ToolTip.SetToolTip(txtInvoice, "Enter Vendor Invoice Number")
        ToolTip.SetToolTip(C1DDueDate, "Enter Date the Invoice is Due for Payment")
        ToolTip.SetToolTip(CmbApCode, "Select Payable Type")
        ToolTip.SetToolTip(C1NAmount, "Enter Invoice Amount before Taxes")
        ToolTip.SetToolTip(btnNew, "Clear the fields to Enter a New Payable Invoice")
        ToolTip.SetToolTip(btnEdit, "Change the Highlighted Payable Invoice")
        ToolTip.SetToolTip(btnSave, "Save Payable Invoice Entered")
        ToolTip.SetToolTip(btnDel, "Delete the Highlighted Payable Invoice")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Payables Invoices screen")
        ' Tax labels use the configured tax names, so the screen matches how the taxes are named
        ' elsewhere.
        Label10.Text = SysVar.iGstText & ":"
        Label11.Text = SysVar.iPstText & ":"
        Label12.Text = SysVar.iOtherTax1Text & ":"
        LoadApCode()
        ClearRec()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub Payable_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyPreview is on, so Enter anywhere on the form moves focus the way Tab does.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub txtVendor_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.DoubleClick
        LookVendor()
    End Sub

    Private Sub txtVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookVendor()
        End If
    End Sub

    Private Sub txtVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor.Validating
        ' Example: "AB" is padded to "AB" with 18 spaces, the form the VENDOR_VENDOR find expects.
        cVendCode = FillInSpace(txtVendor.Text.ToString, 20)
        lblVendor.ResetText()
        If cVendCode.Trim.Length > 0 Then
            ' A blank code skips the lookup; the grid then loads for the blank vendor.
            If TVendorTable.Find("VENDOR:" & PrepareStr(cVendCode.ToString), "VENDOR_VENDOR", False, False) Then
                lblVendor.Text = GetStrData(TVendorTable, "Name").ToString.Trim
            Else
                MsgBox("Vendor Code NOT on file!", MsgBoxStyle.Critical, "Vendor Code Validation")
                ' Clearing an unknown code makes btnSave's blank-vendor check refuse the save.
                cVendCode = ""
                txtVendor.Clear()
            End If
        End If
        ' Switching vendor drops any invoice half entered for the previous one.
        LoadGrid()
        ClearRec()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ClearRec()
        txtInvoice.Focus()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click, DbGPay.DoubleClick
        ' Bookmark is below 0 when no row is highlighted.
        If DbGPay.Bookmark < 0 Then Exit Sub
        ' Column 0 is PAYID, as LoadGrid orders the fields.
        Dim nId As Long = DbGPay(DbGPay.Bookmark, 0)
        If Paid(nId, "Change Payable Invoice") Then Exit Sub
        If TPayableTable.Find("PAYID:" & nId, "PAYABLE_PAYID", False, False) Then
            ' ClearRec resets nPayId to 0, so the id must be set after it.
            ClearRec()
            nPayId = nId
            txtInvoice.Text = GetStrData(TPayableTable, "InvoiceNum").ToString.Trim
            C1DInvDate.Value = TPayableTable.Get("InvDate").Value
            ' A null due date leaves the box empty, and btnSave then writes null back.
            If TPayableTable.Get("DueDate").IsNull Then
                C1DDueDate.Clear()
            Else
                C1DDueDate.Value = TPayableTable.Get("DueDate").Value
            End If
            ' FindStringExact returns -1 when the stored type is no longer listed, which leaves no
            ' type selected.
            CmbApCode.SelectedIndex = CmbApCode.FindStringExact(GetStrData(TPayableTable, "ApCode").ToString.Trim)
            txtDescript.Text = GetStrData(TPayableTable, "Descript").ToString.Trim
            C1NAmount.Value = GetDoubleData(TPayableTable, "Amount")
            C1NFreight.Value = GetDoubleData(TPayableTable, "Freight")
            C1NOtherAmt.Value = GetDoubleData(TPayableTable, "OtherAmt")
            C1NGst.Value = GetDoubleData(TPayableTable, "Gst")
            C1NPst.Value = GetDoubleData(TPayableTable, "Pst")
            C1NOtherTax.Value = GetDoubleData(TPayableTable, "OtherTax1")
            CalcTot()
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim cInv As String = txtInvoice.Text.ToString.Trim.ToUpper

        ' The permission check runs before the field checks, so a user without access gets no
        ' field message.
        If ScrAccess(6, "W") = False Then Exit Sub
        If cVendCode.Trim.Length = 0 Or cInv.Length = 0 Or C1DInvDate.ValueIsDbNull Then
            MsgBox("Enter Vendor Code, Invoice Number and Invoice Date!", MsgBoxStyle.Critical, "Save Payable Invoice")
            Exit Sub
        End If
        CalcTot()

        ' The same invoice number from the same vendor on the same date is entered only once.
        TPayableTable.ActiveIndex = "PAYABLE_INVOICE"
        ' Walks the rows with this number and vendor and compares only the date. The PayId test
        ' skips the invoice being edited, so re-saving it does not clash with itself. Invoice 1001
        ' dated the 5th still allows another 1001 dated the 6th.
        If TPayableTable.Find("INVOICENUM:" & PrepareStr(cInv) & ";VENDOR:" & PrepareStr(cVendCode), "PAYABLE_INVOICE", True, False) Then
            Do While GetStrData(TPayableTable, "InvoiceNum").ToString.Trim = cInv And GetStrData(TPayableTable, "Vendor").ToString.Trim = cVendCode.Trim _
                And TPayableTable.EndOfTable = False
                If CDate(TPayableTable.Get("InvDate").Value).Date = CDate(C1DInvDate.Value).Date And GetInt64Data(TPayableTable, "PayId") <> nPayId Then
                    MsgBox("Invoice Number already on file for this Vendor and Invoice Date!", MsgBoxStyle.Critical, "Save Payable Invoice")
                    Exit Sub
                End If
                TPayableTable.Next()
            Loop
        End If

        ' An edit finds and locks the row again; if either step fails, nothing is written.
        If nPayId = 0 Then
            ' A new PayId is taken only when inserting, so an edit keeps its id.
            nPayId = ReturnPayableId()
            TPayableTable.Insert()
            TPayableTable.PutInt64("PayId", nPayId)
            TPayableTable.PutString("Status", "DUE")
            TPayableTable.PutDouble("Amt_Paid", 0)
        ElseIf TPayableTable.Find("PAYID:" & nPayId, "PAYABLE_PAYID", False, False) = False _
            OrElse LockRecord(TPayableTable, "Payable Invoice Record") = False Then
            MsgBox("Payable Invoice Record Locked by another. Cannot Save record.", MsgBoxStyle.Critical, "Save Payable Invoice")
            Exit Sub
        End If

        TPayableTable.PutString("Vendor", cVendCode.Trim)
        TPayableTable.PutString("InvoiceNum", cInv)
        TPayableTable.PutDateTime("InvDate", C1DInvDate.Value)
        If C1DDueDate.ValueIsDbNull Then
            TPayableTable.PutNull("DueDate")
        Else
            TPayableTable.PutDateTime("DueDate", C1DDueDate.Value)
        End If
        ' The type is stored as the combo shows it, untrimmed.
        TPayableTable.PutString("ApCode", CmbApCode.Text.ToString)
        TPayableTable.PutString("Descript", txtDescript.Text.ToString.Trim)
        TPayableTable.PutDouble("Amount", C1NAmount.Value)
        TPayableTable.PutDouble("Freight", C1NFreight.Value)
        TPayableTable.PutDouble("OtherAmt", C1NOtherAmt.Value)
        TPayableTable.PutDouble("Gst", C1NGst.Value)
        TPayableTable.PutDouble("Pst", C1NPst.Value)
        TPayableTable.PutDouble("OtherTax1", C1NOtherTax.Value)
        TPayableTable.PutDouble("SubTot", nSubTot)
        TPayableTable.PutDouble("Total", nTotal)
        ' Nothing is paid yet (a paid invoice cannot be changed), so all of the total is owed.
        TPayableTable.PutDouble("OutStand", nTotal)
        TPayableTable.Post()
        TPayableTable.Unlock(TPayableTable.CurrentRow.RowId)

        ' The grid is reloaded before the form is cleared, so it shows the saved row while the
        ' form is ready for the next invoice.
        LoadGrid()
        ClearRec()
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        ' OrElse means permission is not checked when no row is highlighted.
        If DbGPay.Bookmark < 0 OrElse ScrAccess(6, "W") = False Then Exit Sub
        Dim nId As Long = DbGPay(DbGPay.Bookmark, 0)
        ' The payment check runs before the confirmation, so a paid invoice is never offered for
        ' deletion.
        If Paid(nId, "Delete Payable Invoice") Then Exit Sub
        If MsgBox("Delete Payable Invoice Selected?", MsgBoxStyle.YesNo, "Delete Payable Invoice") = MsgBoxResult.Yes Then
            ' If the row is missing or locked, nothing is deleted and no message is shown here.
            If TPayableTable.Find("PAYID:" & nId, "PAYABLE_PAYID", False, False) AndAlso LockRecord(TPayableTable, "Payable Invoice Record") Then
                TPayableTable.Delete()
                TPayableTable.Post()
                TPayableTable.Unlock(TPayableTable.CurrentRow.RowId)
                LoadGrid()
                ClearRec()
            End If
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
End Class
