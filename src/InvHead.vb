''' <summary>
''' Edits an invoice header in a dialog: mode ADD starts a new invoice, VIEW shows a stored one
''' read-only, and any other mode loads the stored one for change. The constructor keeps the invoice
''' number and the upper-cased mode, and both Load and btnSave_Click branch on them. Fields() lists
''' the text boxes whose names, after "txt", are INVOICE columns, so loading and saving walk one
''' list. A customer code, typed or picked through LookCust, is checked by FindCust and copied into
''' the bill-to and ship-to boxes by PostCust. Save writes the INVOICE row and, when a notes row
''' exists or notes are typed, the INVNOTE row, then leaves the number in SysVar.iInvoiceNum and
''' closes with OK; Cancel closes with No.
''' </summary>
Public Class InvHead

    ''' <summary>
    ''' In ADD mode this is set only when the header is saved.
    ''' </summary>
    Dim nInvoice As Long
    Dim cMode As String

    Public Sub New(ByVal nInv As Long, ByVal cM As String)
        InitializeComponent()
        nInvoice = nInv
        ' Normalised so "add " or "View" still match the ADD and VIEW tests.
        cMode = cM.ToString.Trim.ToUpper
    End Sub

    ''' <summary>
    ''' The text boxes are named "txt" and the INVOICE column they show, so one list reads and
    ''' writes them all.
    ''' </summary>
    Private Function Fields() As TextBox()
        ' Each name minus its three-letter prefix is the column, e.g. txtBAddr1 reads and writes
        ' "BAddr1".
        Return {txtCust_Id, txtBName, txtBAddr1, txtBAddr2, txtBCity, txtBProvince, txtBPostalCode, txtBAtten, txtPhone,
                txtSName, txtSAddr1, txtSAddr2, txtSCity, txtSProvince, txtSPostalCode, txtSCountry, txtSAtten,
                txtPONum, txtEmpCode, txtRemarks}
    End Function

    Private Sub InvHead_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtCust_Id, "Enter Customer Code - Press F5 or Double Click to Browse Customer File. Leave blank for a cash sale")
        ToolTip.SetToolTip(txtEmpCode, "Enter Salesperson Code - Press F5 or Double Click to Browse Employee File")
        ToolTip.SetToolTip(C1DDueDate, "Date Invoice is due")
        ToolTip.SetToolTip(ChkPst, "Check - to charge State/Provincial Sales Tax on this invoice")
        ToolTip.SetToolTip(txtNotes, "Notes printed with the invoice on a separate page")
        ToolTip.SetToolTip(btnSave, "Save Invoice Header")
        ToolTip.SetToolTip(btnCancel, "Cancel and Exit")
        ' Codes are typed upper case to match how they are stored and looked up.
        txtCust_Id.CharacterCasing = CharacterCasing.Upper
        txtEmpCode.CharacterCasing = CharacterCasing.Upper

        If cMode = "ADD" Then
            lblInvoice.Text = "NEW"
            C1DInvDate.Value = Now.Date
            ' A new invoice is dated today and falls due ReturnDueDays days later.
            C1DDueDate.Value = Now.Date.AddDays(SysFunc.ReturnDueDays())
        ElseIf SysVar.TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False) Then
            lblInvoice.Text = nInvoice.ToString
            For Each t As TextBox In Fields()
                t.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, t.Name.Substring(3)).ToString.Trim
            Next
            C1DInvDate.Value = SysVar.TInvoiceTable.Get("InvDate").Value
            ' A null due date is shown as an empty date, and save writes it back as null.
            If SysVar.TInvoiceTable.Get("DueDate").IsNull Then
                C1DDueDate.ValueIsDbNull = True
            Else
                C1DDueDate.Value = SysVar.TInvoiceTable.Get("DueDate").Value
            End If
            ChkPst.Checked = DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "ChgPst")
            If SysVar.TInvNoteTable.Find("INVOICE:" & nInvoice, "INVNOTE_INVOICE", False, False) Then
                txtNotes.Text = DBFOpen.GetStrData(SysVar.TInvNoteTable, "Notes").ToString.Trim
            End If
        End If
        ' Runs in every mode, so the name always matches the code in the box, blank when adding.
        lblEmpName.Text = SysFunc.GetEmployeeName(txtEmpCode.Text).Trim

        If cMode = "VIEW" Then
            ' Only top-level controls are walked; disabling a container also disables what it
            ' holds.
            For Each c As Control In Controls
                If c IsNot btnCancel Then c.Enabled = False
            Next
            btnSave.Visible = False
            btnCancel.Text = "E&xit"
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub InvHead_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is kept in the notes box so notes can have several lines.
        If e.KeyCode = Keys.Enter And Not txtNotes.Focused Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Finds the typed customer. A blank code is a cash sale and counts as found.
    ''' </summary>
    Private Function FindCust() As Boolean
        Dim cCust As String = txtCust_Id.Text.ToString.Trim.ToUpper
        If cCust.Length = 0 Then Return True
        ' The code is upper-cased and padded to 20 for CUSTOMER_CUSTID; a successful Find leaves
        ' TCustomerTable on that customer.
        Return SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cCust, 20)), "CUSTOMER_CUSTID", False, False)
    End Function

    ''' <summary>
    ''' Copies the found customer into the bill-to and ship-to fields, with its salesperson, tax and
    ''' due days.
    ''' </summary>
    Private Sub PostCust()
        ' PostCust reads the current customer row, so FindCust must have succeeded just before.
        Dim T = SysVar.TCustomerTable
        txtBName.Text = DBFOpen.GetStrData(T, "Company").Trim
        txtBAddr1.Text = DBFOpen.GetStrData(T, "Addr1").Trim
        txtBAddr2.Text = DBFOpen.GetStrData(T, "Addr2").Trim
        txtBCity.Text = DBFOpen.GetStrData(T, "City").Trim
        txtBProvince.Text = DBFOpen.GetStrData(T, "Province").Trim
        txtBPostalCode.Text = DBFOpen.GetStrData(T, "PostalCode").Trim
        txtBAtten.Text = DBFOpen.GetStrData(T, "Contact").Trim
        txtPhone.Text = DBFOpen.GetStrData(T, "Phone").Trim
        ' The ship-to copies the bill-to; the country is set on the ship-to only.
        txtSName.Text = txtBName.Text
        txtSAddr1.Text = txtBAddr1.Text
        txtSAddr2.Text = txtBAddr2.Text
        txtSCity.Text = txtBCity.Text
        txtSProvince.Text = txtBProvince.Text
        txtSPostalCode.Text = txtBPostalCode.Text
        txtSCountry.Text = DBFOpen.GetStrData(T, "Country").Trim
        txtSAtten.Text = txtBAtten.Text
        txtEmpCode.Text = DBFOpen.GetStrData(T, "EmpCode").Trim
        lblEmpName.Text = SysFunc.GetEmployeeName(txtEmpCode.Text).Trim
        ChkPst.Checked = DBFOpen.GetBooleanData(T, "ChgPst")
        ' The due date is recalculated only when the customer has positive DueDays and an invoice
        ' date is set, e.g. DueDays 30 gives the invoice date plus 30 days; otherwise it is left
        ' alone.
        If DBFOpen.GetDoubleData(T, "DueDays") > 0 And Not C1DInvDate.ValueIsDbNull Then
            C1DDueDate.Value = CDate(C1DInvDate.Value).AddDays(DBFOpen.GetDoubleData(T, "DueDays"))
        End If
    End Sub

    Private Sub LookCustomer()
        ' Pick fills the box; FindCust then positions the customer row that PostCust copies.
        If New LookCust(txtCust_Id.Text, "CUSTID").Pick(txtCust_Id) AndAlso FindCust() Then PostCust()
    End Sub

    Private Sub LookEmployee()
        If New LookEmp(txtEmpCode.Text).Pick(txtEmpCode) Then lblEmpName.Text = SysFunc.GetEmployeeName(txtEmpCode.Text).Trim
    End Sub

    Private Sub txtCust_Id_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Id.DoubleClick
        LookCustomer()
    End Sub

    Private Sub txtEmpCode_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmpCode.DoubleClick
        LookEmployee()
    End Sub

    Private Sub txtCust_Id_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Id.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If
    End Sub

    Private Sub txtEmpCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmpCode.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookEmployee()
        End If
    End Sub

    Private Sub txtCust_Id_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Id.Validating
        ' An unknown code cancels validation, keeping focus in the box.
        If Not FindCust() Then
            MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
            e.Cancel = True
        ElseIf txtCust_Id.Text.Trim.Length > 0 And txtCust_Id.Modified Then
            PostCust()
            txtCust_Id.Modified = False
        End If
    End Sub

    Private Sub txtEmpCode_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmpCode.Validated
        lblEmpName.Text = SysFunc.GetEmployeeName(txtEmpCode.Text).Trim
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting DialogResult closes the modal dialog.
        DialogResult = System.Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Checked again here because FindCust also positions the customer row PostCust needs on
        ' the next line.
        If Not FindCust() Then
            MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
            Exit Sub
        End If
        If txtCust_Id.Text.Trim.Length > 0 And txtBName.Text.Trim.Length = 0 Then PostCust()
        If txtBName.Text.Trim.Length = 0 Then
            MsgBox("Please Enter Bill To Name.", MsgBoxStyle.Critical, "Invoice Header")
            Exit Sub
        End If
        ' A date is required because CDate below cannot convert a null.
        If C1DInvDate.ValueIsDbNull Then
            MsgBox("Please Enter Invoice Date.", MsgBoxStyle.Critical, "Invoice Header")
            Exit Sub
        End If

        Dim T = SysVar.TInvoiceTable
        If cMode = "ADD" Then
            ' The number is fetched only when an added header is saved.
            nInvoice = SysFunc.ReturnNextInvNo()
            T.Insert()
            T.PutInt64("Invoice", nInvoice)
            T.PutString("Status", "DUE")
            T.PutString("InvStat", "OPEN")
            T.PutBoolean("Posted", False)
            T.PutBoolean("Void", False)
            T.PutBoolean("BadDebt", False)
            ' The money columns of a new header start at zero.
            For Each c As String In {"SubTot", "DispPer", "Discount", "InvTotal", "Interest", "Gst", "Pst", "OtherTax1", "HandShip", "Total", "Amt_Paid", "OutStand"}
                T.PutDouble(c, 0)
            Next
        ElseIf Not T.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False) OrElse Not DBFOpen.LockRecord(T, "Invoice Header Record") Then
            Exit Sub
        End If
        For Each t2 As TextBox In Fields()
            T.PutString(t2.Name.Substring(3), t2.Text.Trim)
        Next
        ' These overwrite the Cust_Id and EmpCode values written in the loop, upper-cased.
        T.PutString("Cust_Id", txtCust_Id.Text.Trim.ToUpper)
        T.PutString("EmpCode", txtEmpCode.Text.Trim.ToUpper)
        T.PutDateTime("InvDate", CDate(C1DInvDate.Value))
        If C1DDueDate.ValueIsDbNull Then
            T.PutNull("DueDate")
        Else
            T.PutDateTime("DueDate", CDate(C1DDueDate.Value))
        End If
        T.PutBoolean("ChgPst", ChkPst.Checked)
        T.Post()
        T.Unlock(T.CurrentRow.RowId)

        ' The notes live in INVNOTE, one row an invoice, printed by PrInvoice.
        If SysVar.TInvNoteTable.Find("INVOICE:" & nInvoice, "INVNOTE_INVOICE", False, False) Then
            If DBFOpen.LockRecord(SysVar.TInvNoteTable, "Invoice Notes Record") Then
                SysVar.TInvNoteTable.PutString("Notes", txtNotes.Text.Trim)
                SysVar.TInvNoteTable.Post()
                SysVar.TInvNoteTable.Unlock(SysVar.TInvNoteTable.CurrentRow.RowId)
            End If
        ElseIf txtNotes.Text.Trim.Length > 0 Then
            SysVar.TInvNoteTable.Insert()
            SysVar.TInvNoteTable.PutInt64("Invoice", nInvoice)
            SysVar.TInvNoteTable.PutString("Notes", txtNotes.Text.Trim)
            SysVar.TInvNoteTable.Post()
            SysVar.TInvNoteTable.Unlock(SysVar.TInvNoteTable.CurrentRow.RowId)
        End If

        ' The caller reads the invoice number here, the new one in ADD mode.
        SysVar.iInvoiceNum = nInvoice
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
