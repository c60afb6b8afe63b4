''' <summary>
''' For one customer, marks every outstanding invoice as bad debt with an as-of date, or clears the
''' bad-debt flag and date, then refreshes the customer's credit limit. The customer id comes in
''' through the Friend constructor and is held in cCustId; Load shows the customer name from it. The
''' two check boxes are kept opposite to each other, so one mode drives the save. btnSave walks the
''' customer's invoice rows under the INVOICE_CUSTINV index, locking, writing, posting and unlocking
''' each qualifying row.
''' </summary>
Public Class CustBDebt

    ''' <summary>
    ''' Must be set through the Friend constructor, because Load and save call ToString on it.
    ''' </summary>
    Dim cCustId As String

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Chains to the designer constructor first, so the controls exist before the id is stored.
    ''' </summary>
    Friend Sub New(ByVal cCode As String)

        Me.New()

        ' Add any initialization after the InitializeComponent() call.
        cCustId = cCode.ToString()

    End Sub

    Private Sub CustBDebt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        cCustId = Nothing
        GC.Collect()

    End Sub

    Private Sub CustBDebt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ToolTip.SetToolTip(ChkBadDebt, "Check to Mark all outstanding Invoices as Bad Debt")
        ToolTip.SetToolTip(ChkRemove, "Check to Remove all Outstanding Invoices marked as Bad Debt")
        ToolTip.SetToolTip(C1DAsOfBD, "Date to Mark Bad Debt on Invoices")
        ToolTip.SetToolTip(btnSave, "Save and Exit")
        ToolTip.SetToolTip(btnCancel, "Cancel and Exit")
        ' Starts in mark mode; if this changes the state, the CheckedChanged handler unticks
        ' ChkRemove and sets the button caption.
        ChkBadDebt.Checked = True
        C1DAsOfBD.Value = Now.Date
        lblName.Text = SysFunc.GetCustomerName(cCustId.ToString())

    End Sub

    Private Sub CustBDebt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' Character 13 (Enter) is swallowed and replaced by a Tab, moving focus to the next
        ' control.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Windows.Forms.SendKeys.Send("{Tab}")
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.DialogResult = Windows.Forms.DialogResult.No

    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim lOkToMark As Boolean

        ' Mark mode needs a confirmation and a date, while remove mode needs only a confirmation;
        ' an early exit leaves the form open.
        If ChkBadDebt.Checked Then
            If MsgBox("Mark all Outstanding Invoices by Customer as Bad Debt?", MsgBoxStyle.YesNo, "Mark as Bad Debt") = vbNo Then
                Exit Sub
            End If
            If C1DAsOfBD.ValueIsDbNull Then
                MsgBox("Please Enter Date Invoices to be Marked as Bad Debt", MsgBoxStyle.Critical, "Mark Invoices as Bad Debt")
                Exit Sub
            End If
        Else
            If MsgBox("Remove all Bad Debt Invoices by Customer?", MsgBoxStyle.YesNo, "Remove Bad Debt Invoices") = vbNo Then
                Exit Sub
            End If
        End If
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
        ' Stored Cust_Id values are compared at 20 characters, so a 4-character id gets 16 fill
        ' characters; ids of 20 or more are left as they are.
        cCustId = cCustId.ToString().Trim()
        If cCustId.ToString().Length < 20 Then
            cCustId = SysFunc.FillInSpace(cCustId.ToString(), 20)
        End If
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_CUSTINV"
        If SysVar.TInvoiceTable.Find("CUST_ID:" & SysFunc.PrepareStr(cCustId.ToString()), "INVOICE_CUSTINV", True, False) Then
            ' Find lands on the first matching row, and the loop runs only while the index keeps
            ' this customer's rows together.
            Do While DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString() = cCustId.ToString() And Not SysVar.TInvoiceTable.EndOfTable
                ' Voided rows and PAID rows are skipped, and in mark mode so are rows already
                ' flagged; in remove mode every other unpaid row is cleared.
                lOkToMark = True
                If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "Void") Then
                    lOkToMark = False
                End If
                If DBFOpen.GetStrData(SysVar.TInvoiceTable, "Status").ToString().TrimEnd() = "PAID" Then
                    lOkToMark = False
                End If
                If ChkBadDebt.Checked Then
                    If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "BadDebt") Then
                        lOkToMark = False
                    End If
                End If
                If lOkToMark Then
                    ' Rows that cannot be locked are skipped without notice; each row is posted
                    ' before it is unlocked.
                    If DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice Record") Then
                        If ChkRemove.Checked Then
                            SysVar.TInvoiceTable.PutBoolean("BadDebt", False)
                            SysVar.TInvoiceTable.PutNull("AsOfBd")
                        Else
                            SysVar.TInvoiceTable.PutBoolean("BadDebt", True)
                            SysVar.TInvoiceTable.PutDateTime("AsOfBd", CDate(C1DAsOfBD.Value))
                        End If
                        SysVar.TInvoiceTable.Post()
                        SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
                    End If
                End If
                SysVar.TInvoiceTable.Next()
            Loop
            ' The credit limit is recomputed once, after all rows, and only if Find matched.
            SysFunc.UpdateCreditLimit(cCustId.ToString())
        End If
        ' This message shows even when no invoice matched.
        If ChkBadDebt.Checked Then
            MsgBox("All Outstanding Invoices by Customer Marked as Bad Debt?", MsgBoxStyle.Information, "Mark as Bad Debt")
        Else
            MsgBox("Removed all Bad Debt Invoices by Customer?", MsgBoxStyle.Information, "Remove Bad Debt Invoices")
        End If
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
        ' Save closes with No, like Cancel, so the caller cannot tell the two apart by the result.
        Me.DialogResult = Windows.Forms.DialogResult.No

    End Sub

    Private Sub ChkBadDebt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBadDebt.CheckedChanged

        ' This handler and ChkRemove_CheckedChanged set each other's box; the calls stop once both
        ' boxes agree, because CheckedChanged fires only on a change.
        If Not ChkBadDebt.Checked Then
            ChkRemove.Checked = True
            btnSave.Text = "&Remove Bad Debt"
        Else
            btnSave.Text = "&Mark Bad Debt"
            ChkRemove.Checked = False
        End If

    End Sub

    Private Sub ChkRemove_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkRemove.CheckedChanged

        If Not ChkRemove.Checked Then
            ChkBadDebt.Checked = True
            btnSave.Text = "&Mark Bad Debt"
        Else
            ChkBadDebt.Checked = False
            btnSave.Text = "&Remove Bad Debt"
        End If

    End Sub
End Class
