Imports C1.Win.C1Input

''' <summary>
''' Adds, edits or views one customer. Every input's Tag names the CUSTOMER column it holds. On
''' save the code is returned in iRetVal with OK; Cancel returns No with iRetVal blank.
''' </summary>
Public Class CustEdit
    ''' <summary>
    ''' The code passed in, in FillInSpace form, is used to find the existing row on load and again
    ''' on save.
    ''' </summary>
    Private cCustId As String
    ''' <summary>
    ''' When True, defaults are loaded, the code is checked for uniqueness, and saving inserts a new
    ''' row instead of locking an existing one.
    ''' </summary>
    Private lNewCust As Boolean
    ''' <summary>
    ''' Only the value "VIEW" is tested, in Load.
    ''' </summary>
    Private cMode As String
    ''' <summary>
    ''' Set True at the start of each code validation and cleared only when the code passes, so Save
    ''' refuses a blank or duplicate new code.
    ''' </summary>
    Private lAddErr As Boolean

    ''' <summary>cWhich is "ADD", "EDIT" or "VIEW"; VIEW is read-only.</summary>
    Friend Sub New(ByVal cCode As String, ByVal lNew As Boolean, ByVal cWhich As String)
        InitializeComponent()
        ' Only the constructor sets these three fields, so they keep the mode the caller chose for
        ' the life of the form.
        cCustId = FillInSpace(cCode.ToString, 20)
        lNewCust = lNew
        cMode = cWhich
    End Sub

    Private Sub LoadCustRec()
        lAddErr = False
        ' The four phone boxes get the same mask whether the customer is new or existing, before
        ' any value is loaded. With SaveLiterals False, the value saved keeps the digits without
        ' the mask's brackets, space and dash.
        For Each tdb As C1TextBox In {TdbPhone, TdbFax, tdbCellNo, TdbContPhone}
            tdb.MaxLength = 14 : tdb.EditMask = "(999) 999-9999"
            tdb.MaskInfo.SaveLiterals = False
            ' Only new customers get the client's PHONE default; existing customers get their
            ' stored numbers from the Tag loop below.
            If lNewCust Then tdb.Value = RetClientDefault("PHONE")
        Next
        If lNewCust Then
            txtProvince.Text = RetClientDefault("PROVINCE")
            txtCountry.Text = RetClientDefault("COUNTRY")
            ' ReturnDueDays is converted to Double because the numeric editor holds a Double.
            C1NDueDays.Value = CDbl(ReturnDueDays())
            ChkActive.Checked = True
            ChkChgPst.Checked = True
            ' A new customer starts at zero, matching the Balance of 0 written when the row is
            ' inserted.
            lblBalance.Text = Format(0, "$###,###,##0.00")
        ElseIf TCustomerTable.Find("CUST_ID:" & PrepareStr(cCustId), "CUSTOMER_CUSTID", False, False) Then
            ' Only the form's direct child controls are visited, so a tagged input placed inside a
            ' panel or group box would be neither loaded here nor saved. Controls whose Tag is not
            ' a string are skipped. The numeric test comes first, so a numeric editor gets a
            ' Double even if it would also pass the text-box test.
            For Each c As Control In Controls
                Dim cCol As String = TryCast(c.Tag, String)
                If cCol Is Nothing Then Continue For
                If TypeOf c Is C1NumericEdit Then
                    CType(c, C1NumericEdit).Value = GetDoubleData(TCustomerTable, cCol)
                ElseIf TypeOf c Is C1TextBox Then
                    CType(c, C1TextBox).Value = GetStrData(TCustomerTable, cCol).ToString.Trim
                ElseIf TypeOf c Is CheckBox Then
                    CType(c, CheckBox).Checked = GetBooleanData(TCustomerTable, cCol)
                Else
                    c.Text = GetStrData(TCustomerTable, cCol).ToString.Trim
                End If
            Next
            ' Balance is read outside the Tag loop and shown only in a label, so saving an
            ' existing customer never writes it back.
            lblBalance.Text = Format(GetDoubleData(TCustomerTable, "Balance"), "$###,###,##0.00")
            ' The salesperson name is looked up from the code just loaded, the same way
            ' txtEmpCode_Validating does later.
            lblEmpName.Text = GetEmployeeName(txtEmpCode.Text).Trim
            ' The code is the key, so it cannot change here (Global › Change Customer Code does that).
            txtCustId.Enabled = False
        End If
    End Sub

    Private Sub CustEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtCustId, "Enter Unique Customer Code")
        ToolTip.SetToolTip(txtCompany, "Customer Company Name")
        ToolTip.SetToolTip(txtComp2, "Customer Second Name Line")
        ToolTip.SetToolTip(txtContact, "Customer Contact Name")
        ToolTip.SetToolTip(txtEmpCode, "Salesperson Code - Press F5 or Double Click to Browse Employee list")
        ToolTip.SetToolTip(C1NDueDays, "Number of days until invoices are due")
        ToolTip.SetToolTip(C1NCrLimit, "Customer Credit Limit")
        ToolTip.SetToolTip(ChkActive, "Check for active - current customer")
        ToolTip.SetToolTip(ChkChgPst, "Check to charge PST on invoices")
        ToolTip.SetToolTip(ChkXMas, "Check to put Customer on the X-Mas List")
        ToolTip.SetToolTip(btnSave, "Save Customer Record and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit Customer Edit Screen")
        ' Loading runs before the VIEW lockdown, so the disabled controls still show the
        ' customer's values.
        LoadCustRec()
        If cMode = "VIEW" Then
            ' Every control except labels is disabled. Cancel is then re-enabled and renamed Exit,
            ' which leaves it as the only way out.
            For Each c As Control In Controls
                If Not TypeOf c Is Label Then c.Enabled = False
            Next
            btnSave.Visible = False
            btnCancel.Enabled = True
            btnCancel.Text = "E&xit"
        End If
    End Sub

    Private Sub CustEdit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' ChrW(Keys.Return) is character 13, Enter, which is sent on as Tab.
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' iRetVal is cleared so the caller cannot pick up a code left there by an earlier dialog.
        iRetVal = ""
        Me.DialogResult = DialogResult.No
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' A new code is checked again here, since a click does not always leave the code box.
        If lNewCust Then txtCustId_Validating(txtCustId, New System.ComponentModel.CancelEventArgs)
        ' For an existing customer lAddErr is still False from LoadCustRec, since the code box is
        ' disabled and never validated.
        If lAddErr Then
            MsgBox("Error in Customer Code.  Please Re-Enter Customer Code", MsgBoxStyle.Critical, "Add Customer Record")
            Exit Sub
        End If
        If lNewCust Then
            TCustomerTable.Insert()
            ' Balance has no tagged control, so a new row gets its zero here.
            TCustomerTable.PutDouble("Balance", 0)
        ElseIf Not TCustomerTable.Find("CUST_ID:" & PrepareStr(cCustId), "CUSTOMER_CUSTID", False, False) OrElse Not LockRecord(TCustomerTable, "Customer Record") Then
            MsgBox("Customer Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Customer Record")
            Exit Sub
        End If
        ' This is the load loop in reverse, with the same skip rule and type order.
        ' Convert.ToString turns a null value into an empty string, so Trim cannot fail.
        For Each c As Control In Controls
            Dim cCol As String = TryCast(c.Tag, String)
            If cCol Is Nothing Then Continue For
            If TypeOf c Is C1NumericEdit Then
                TCustomerTable.PutDouble(cCol, CDbl(CType(c, C1NumericEdit).Value))
            ElseIf TypeOf c Is C1TextBox Then
                TCustomerTable.PutString(cCol, Convert.ToString(CType(c, C1TextBox).Value).Trim)
            ElseIf TypeOf c Is CheckBox Then
                TCustomerTable.PutBoolean(cCol, CType(c, CheckBox).Checked)
            Else
                TCustomerTable.PutString(cCol, c.Text.Trim)
            End If
        Next
        ' The code is written after the loop so that it wins over anything the loop wrote, and it
        ' is stored in upper case.
        TCustomerTable.PutString("Cust_Id", txtCustId.Text.Trim.ToUpper)
        TCustomerTable.Post()
        ' Unlock runs after Post for both paths, releasing the lock taken by LockRecord on an
        ' edit.
        TCustomerTable.Unlock(TCustomerTable.CurrentRow.RowId)
        ' The caller receives the same trimmed upper-case code that was stored.
        iRetVal = txtCustId.Text.Trim.ToUpper
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub txtCustId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCustId.Validating
        ' The code is brought to FillInSpace form so the duplicate lookup matches the index key.
        ' lAddErr is raised first, so it stays raised on every path but the last.
        Dim cCode As String = FillInSpace(txtCustId.Text, 20)
        lAddErr = True
        If cCode.Length = 0 Then
            ' A blank code does not cancel, so focus can leave, but lAddErr stays True and Save
            ' refuses the record.
            MsgBox("Blank Customer Code. Please Enter a Unique Customer Code!", MsgBoxStyle.Critical, "Customer Code Validation")
        ElseIf TCustomerTable.Find("CUST_ID:" & PrepareStr(cCode), "CUSTOMER_CUSTID", False, False) Then
            MsgBox("Customer Code Already on File. Please Enter a Unique Customer Code!", MsgBoxStyle.Critical, "Customer Code Validation")
            ' A duplicate code clears the box and cancels, which holds focus until a unique code
            ' is typed.
            txtCustId.Clear()
            e.Cancel = True
        Else
            lAddErr = False
        End If
    End Sub

    Private Sub LookEmpId()
        ' Double-click and F5 both come here to open the employee lookup, seeded with the current
        ' text, and pass txtEmpCode to Pick.
        Call New LookEmp(txtEmpCode.Text).Pick(txtEmpCode)
    End Sub

    Private Sub txtEmpCode_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmpCode.DoubleClick
        LookEmpId()
    End Sub

    Private Sub txtEmpCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmpCode.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookEmpId()
        End If
    End Sub

    Private Sub txtEmpCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtEmpCode.Validating
        lblEmpName.Text = GetEmployeeName(txtEmpCode.Text).Trim
        ' A blank salesperson code is allowed. A non-blank code whose lookup gives an empty name
        ' counts as not on file, so the box is cleared and focus is held.
        If txtEmpCode.Text.Trim.Length > 0 AndAlso lblEmpName.Text.Length = 0 Then
            MsgBox("Salesperson Code NOT on File.", MsgBoxStyle.Critical, "Salesperson Code Validation")
            txtEmpCode.Clear()
            e.Cancel = True
        End If
    End Sub
End Class
