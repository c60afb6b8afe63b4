''' <summary>
''' Selects invoices for batch printing. The form reads an invoice-number range, an invoice-date
''' range, an optional customer code and a posted-only switch, then walks the shared invoice table
''' in invoice-number order and collects each matching number into a one-column table named INVOICE.
''' Print checks the dates, builds that selection and stops with a message when nothing matches.
''' Otherwise it passes the same DataSet to PrInvoice and, when the envelope box is checked, to
''' Envelope, and disposes it at the end.
''' </summary>
Public Class PrInv

    Private Sub PrInv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(C1NFromInv, "Print From Invoice Number")
        ToolTip.SetToolTip(C1NToInv, "Print To Invoice Number - 0 for the last one")
        ToolTip.SetToolTip(C1DFromDate, "Print From Invoice Date")
        ToolTip.SetToolTip(C1DToDate, "Print To Invoice Date")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File. Blank for all customers")
        ToolTip.SetToolTip(ChkPosted, "Check - to print Posted (Closed) Invoices only")
        ToolTip.SetToolTip(ChkEnvelope, "Check - to print an Envelope for each Invoice")
        ToolTip.SetToolTip(btnPrint, "Print the Invoices selected")
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Invoices")
        txtCust_Code.CharacterCasing = CharacterCasing.Upper
        ' By default the date range covers the last 30 days up to today.
        C1DFromDate.Value = Now.Date.AddDays(-30)
        C1DToDate.Value = Now.Date
        ' The Posted box starts checked, so only CLOSED invoices are selected unless the user
        ' clears it.
        ChkPosted.Checked = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub PrInv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub LookCustomer()
        ' The customer picker is given the text box, for both F5 and double-click.
        Call New LookCust(txtCust_Code.Text, "CUSTID").Pick(txtCust_Code)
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
    ''' The chosen invoices, in number order, as the table "INVOICE" that PrInvoice and Envelope
    ''' print from. Void invoices are left out.
    ''' </summary>
    Private Function SelectInv() As DataSet
        Dim tb As New DataTable("INVOICE")
        tb.Columns.Add("INVOICE", GetType(Int64))
        Dim cCust As String = txtCust_Code.Text.Trim.ToUpper
        Dim nFrom As Long = CLng(C1NFromInv.Value)
        ' A To number of 0 means no upper limit, so a From of 100 with a To of 0 takes invoice 100
        ' and every later number.
        Dim nTo As Long = CLng(C1NToInv.Value)
        Dim T = SysVar.TInvoiceTable
        T.ActiveIndex = "INVOICE_INVOICE"
        T.First()
        Do While Not T.EndOfTable
            Dim nInv As Long = DBFOpen.GetInt64Data(T, "Invoice")
            ' Taking .Date drops any time of day, so an invoice dated on the To date is included
            ' whatever its time.
            Dim dInv As Date = CDate(T.Get("InvDate").Value).Date
            ' A blank customer code matches every customer; otherwise both sides are trimmed and
            ' upper-cased before they are compared.
            If nInv >= nFrom And (nTo = 0 Or nInv <= nTo) And
                    dInv >= CDate(C1DFromDate.Value).Date And dInv <= CDate(C1DToDate.Value).Date And
                    (cCust.Length = 0 Or DBFOpen.GetStrData(T, "Cust_Id").Trim.ToUpper = cCust) And
                    Not DBFOpen.GetBooleanData(T, "Void") And
                    (Not ChkPosted.Checked Or DBFOpen.GetStrData(T, "InvStat").Trim.ToUpper = "CLOSED") Then
                tb.Rows.Add(nInv)
            End If
            T.Next()
        Loop
        Dim ds As New DataSet
        ds.Tables.Add(tb)
        Return ds
    End Function

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Both date boxes must hold a value before any selection is made.
        If C1DFromDate.ValueIsDbNull Or C1DToDate.ValueIsDbNull Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        Dim ds As DataSet = SelectInv()
        Cursor.Current = Cursors.Default
        ' An empty selection stops here, so neither print form opens.
        If ds.Tables("INVOICE").Rows.Count = 0 Then
            MsgBox("No Invoices found for the selection.", MsgBoxStyle.Information, "Print Invoices")
            Exit Sub
        End If
        Dim FrmPrint As New PrInvoice(0, ds, "ALL")
        FrmPrint.ShowDialog(Me)
        FrmPrint.Dispose()
        If ChkEnvelope.Checked Then
            ' The envelopes are built from the same selection as the invoices.
            Dim Env As New Envelope(" ", 0, "CUSTOMER", ds, True)
            Env.ShowDialog(Me)
            Env.Dispose()
        End If
        ' The selection is disposed only after both forms have closed.
        ds.Dispose()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Close()
    End Sub

End Class
