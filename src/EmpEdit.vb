' Provides a dialog for adding a new employee or editing an existing one in the shared
' TEmployeeTable. The constructor stores the employee code and a new-record flag, and Load then
' calls LoadEmpRec to fill the controls with defaults or with the stored row. While adding, the
' code box's Validating handler checks that the code is unique and records the outcome in lAddErr,
' which btnSave checks before writing. Saving either inserts a row, or finds and locks the
' existing one, then writes every field, posts, unlocks, and returns the code through iRetVal with
' DialogResult OK.
Imports System.ComponentModel
Imports System.Windows.Forms.Control
Imports System.Windows.Forms

Public Class EmpEdit

    ''' <summary>
    ''' Code of the record being edited. For a new employee it is never used to look anything up.
    ''' </summary>
    Private cEmpId As String
    Private lNewEmp As Boolean
    ''' <summary>
    ''' Set by txtId_Validating when the typed code is blank or already on file. btnSave refuses to
    ''' save while it is True.
    ''' </summary>
    Private lAddErr As Boolean

    Public Sub New()

        MyBase.New()
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Callers use this overload to open the form for a specific employee. lNew = True means a
    ''' blank record is being added.
    ''' </summary>
    Friend Sub New(ByVal cCode As String, ByVal lNew As Boolean)

        Me.New()

        cEmpId = cCode.ToString
        lNewEmp = lNew

    End Sub

    Private Sub LoadEmpRec()

        lAddErr = False
        ' The mask "(999) 999-9999" is exactly 14 characters, which matches MaxLength. With
        ' SaveLiterals off, Value keeps the digits without the mask's punctuation, and that is the
        ' form stored by PutString on save.
        TdbPhone.MaxLength = 14 : TdbPhone.EditMask = "(999) 999-9999"
        TdbPhone.MaskInfo.SaveLiterals = False
        tdbCellNo.MaxLength = 14 : tdbCellNo.EditMask = "(999) 999-9999"
        tdbCellNo.MaskInfo.SaveLiterals = False

        ' A new record gets blank fields, a zero rate and salary, an active flag, today's start
        ' date and the client's default province and phone. The method then exits before any table
        ' lookup.
        If lNewEmp = True Then
            txtEmpCode.Clear()
            txtLastName.Clear()
            txtFirstName.Clear()
            txtAddr1.Clear()
            txtAddr2.Clear()
            C1NHourRate.Value = 0
            C1NSalary.Value = 0
            txtCity.Clear()
            txtProvince.Text = RetClientDefault("PROVINCE")
            txtPostalCode.Clear()
            TdbPhone.Clear()
            TdbPhone.Value = RetClientDefault("PHONE")
            tdbCellNo.Clear()
            tdbCellNo.Value = RetClientDefault("PHONE")
            txtEMail.Clear()
            txtPosition.Clear()
            ChkActive.Checked = True
            C1DStartDate.Value = Now.Date
            C1DBirthDate.Clear()
            C1DEndDate.Clear()
            txtEmpCode.Focus()
            Exit Sub
        End If
        '   find code
        cEmpId = cEmpId.ToString.Trim.ToUpper

        If cEmpId.ToString.Length < 20 Then
            cEmpId = FillInSpace(cEmpId.ToString, 20)
        End If

        ' If no row matches, the controls keep their designer values and the code box stays
        ' enabled.
        If TEmployeeTable.Find("EMPCODE:" & PrepareStr(cEmpId.ToString), "EMPLOYEE_EMPCODE", False, False) = True Then

            txtEmpCode.Text = GetStrData(TEmployeeTable, "EmpCode").ToString.Trim
            txtLastName.Text = GetStrData(TEmployeeTable, "LastName").ToString.Trim
            txtFirstName.Text = GetStrData(TEmployeeTable, "FirstName").ToString.Trim
            txtAddr1.Text = GetStrData(TEmployeeTable, "Addr1").ToString.Trim
            txtAddr2.Text = GetStrData(TEmployeeTable, "Addr2").ToString.Trim
            txtCity.Text = GetStrData(TEmployeeTable, "City").ToString().Trim
            txtProvince.Text = GetStrData(TEmployeeTable, "Province").ToString().Trim
            txtPostalCode.Text = GetStrData(TEmployeeTable, "PostalCode").ToString.Trim
            TdbPhone.Value = GetStrData(TEmployeeTable, "Phone").ToString.Trim
            C1NHourRate.Value = GetDoubleData(TEmployeeTable, "HourRate")
            C1NSalary.Value = GetDoubleData(TEmployeeTable, "Salary")
            tdbCellNo.Value = GetStrData(TEmployeeTable, "CellNo").ToString.Trim
            txtPosition.Text = GetStrData(TEmployeeTable, "Position").ToString.Trim
            txtEMail.Text = GetStrData(TEmployeeTable, "EMail").ToString.Trim
            ChkActive.Checked = GetBooleanData(TEmployeeTable, "Active")

            ' Null dates clear the date pickers rather than showing a value. btnSave reverses this
            ' through ValueIsDbNull and PutNull.
            If TEmployeeTable.Get("StartDate").IsNull = True Then
                C1DStartDate.Clear()
            Else
                C1DStartDate.Value = TEmployeeTable.Get("StartDate").Value
            End If

            If TEmployeeTable.Get("BirthDate").IsNull = True Then
                C1DBirthDate.Clear()
            Else
                C1DBirthDate.Value = TEmployeeTable.Get("BirthDate").Value
            End If

            If TEmployeeTable.Get("EndDate").IsNull = True Then
                C1DEndDate.Clear()
            Else
                C1DEndDate.Value = TEmployeeTable.Get("EndDate").Value
            End If

            ' An existing record's code cannot be changed. Because the box is disabled, its
            ' uniqueness check is normally only reached while adding.
            txtEmpCode.Enabled = False
            txtFirstName.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Resets the per-instance state so no code, flag or error carries into later use of the
    ''' instance.
    ''' </summary>
    Private Sub EmpEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        lAddErr = False
        cEmpId = Nothing
        lNewEmp = False
        GC.Collect()
    End Sub

    Private Sub EmpEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(txtEmpCode, "Enter Unique Employee Code")
        ToolTip.SetToolTip(txtLastName, "Employee Last Name")
        ToolTip.SetToolTip(txtFirstName, "Employee First Name")
        ToolTip.SetToolTip(txtAddr1, "Mailing Address Line 1")
        ToolTip.SetToolTip(txtAddr2, "Mailing Address Line 2")
        ToolTip.SetToolTip(txtCity, "Mailing City")
        ToolTip.SetToolTip(txtProvince, "Mailing Province")
        ToolTip.SetToolTip(txtPostalCode, "Mailing Postal Code")
        ToolTip.SetToolTip(TdbPhone, "Telephone Number")
        ToolTip.SetToolTip(txtEMail, "Employee - E-Mail Address")
        ToolTip.SetToolTip(txtPosition, "Employee Employment Position")
        ToolTip.SetToolTip(tdbCellNo, "Employee Cellular Number")
        ToolTip.SetToolTip(C1NSalary, "Employee - If Salaried Employee - Enter Salary per pay period")
        ToolTip.SetToolTip(C1NHourRate, "Employee - If paid on Hourly basis - Enter Hourly Rate")
        ToolTip.SetToolTip(C1DStartDate, "Enter First Day of Employment - Date")
        ToolTip.SetToolTip(C1DEndDate, "Enter last day of employment")
        ToolTip.SetToolTip(ChkActive, "Check for active - current employee")
        ToolTip.SetToolTip(C1DBirthDate, "Enter Employee Date of Birth")
        ToolTip.SetToolTip(btnSave, "Save Employee Record and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit Employee Edit Screen")
        ' Upper-casing input here keeps the typed code consistent with the upper-cased keys used
        ' in lookups and on save.
        txtEmpCode.CharacterCasing = CharacterCasing.Upper
        txtProvince.CharacterCasing = CharacterCasing.Upper
        txtPostalCode.CharacterCasing = CharacterCasing.Upper
        LoadEmpRec()
    End Sub
    Private Sub EmpEdit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        ' Makes Enter behave like Tab, moving focus to the next control instead of triggering a
        ' default button.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' An empty iRetVal together with DialogResult.No tells the caller that nothing was saved.
        iRetVal = ""
        Me.DialogResult = System.Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        If lAddErr = True Then
            MsgBox("Error in Code.  Please Re-Enter Code", MsgBoxStyle.Critical, "Add Employee Record")
            Exit Sub
        End If
        '   save
        If lNewEmp = True Then
            ' Insert starts a new row that the Put calls below fill. Unlike the edit path, no Find
            ' or LockRecord is done here.
            TEmployeeTable.Insert()
        Else
            cEmpId = cEmpId.ToString.Trim.ToUpper

            If cEmpId.ToString.Length < 20 Then
                cEmpId = FillInSpace(cEmpId.ToString, 20)
            End If

            ' The record is found again because other Find calls, such as the one in
            ' txtId_Validating, move the table's current row. Without this, the Put calls could
            ' overwrite a different employee. If the find fails, the method shows the
            ' locked-record message and exits.
            If TEmployeeTable.Find("EMPCODE:" & PrepareStr(cEmpId.ToString), "EMPLOYEE_EMPCODE", False, False) = False Then
                MsgBox("Employee Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Employee Record")
                Exit Sub
            Else
                If LockRecord(TEmployeeTable, "Employee Record") = False Then
                    MsgBox("Employee Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Employee Record")
                    Exit Sub
                End If
            End If

        End If

        ' The code is stored trimmed and upper-cased but not padded. Lookups pad their search key
        ' to 20 characters before calling Find.
        TEmployeeTable.PutString("EmpCode", txtEmpCode.Text.ToString.Trim.ToUpper)
        TEmployeeTable.PutString("LastName", txtLastName.Text.ToString())
        TEmployeeTable.PutString("FirstName", txtFirstName.Text.ToString())
        TEmployeeTable.PutString("Addr1", txtAddr1.Text.ToString())
        TEmployeeTable.PutString("Addr2", txtAddr2.Text.ToString())
        TEmployeeTable.PutString("City", txtCity.Text.ToString())
        TEmployeeTable.PutString("PostalCode", txtPostalCode.Text.ToString())
        TEmployeeTable.PutString("Province", txtProvince.Text.ToString())
        TEmployeeTable.PutString("Phone", TdbPhone.Value.ToString())
        TEmployeeTable.PutString("Position", txtPosition.Text.ToString())
        TEmployeeTable.PutString("EMail", txtEMail.Text.ToString())
        TEmployeeTable.PutString("CellNo", tdbCellNo.Value.ToString())
        TEmployeeTable.PutBoolean("Active", ChkActive.Checked)
        TEmployeeTable.PutDouble("HourRate", C1NHourRate.Value)
        TEmployeeTable.PutDouble("Salary", C1NSalary.Value)

        If C1DStartDate.ValueIsDbNull = False Then
            TEmployeeTable.PutDateTime("StartDate", C1DStartDate.Value)
        Else
            TEmployeeTable.PutNull("StartDate")
        End If

        If C1DBirthDate.ValueIsDbNull = False Then
            TEmployeeTable.PutDateTime("BirthDate", C1DBirthDate.Value)
        Else
            TEmployeeTable.PutNull("BirthDate")
        End If

        If C1DEndDate.ValueIsDbNull = False Then
            TEmployeeTable.PutDateTime("EndDate", C1DEndDate.Value)
        Else
            TEmployeeTable.PutNull("EndDate")
        End If

        ' Post writes the row, and Unlock then releases the current row. The caller reads the
        ' saved code from iRetVal.
        TEmployeeTable.Post()
        TEmployeeTable.Unlock(TEmployeeTable.CurrentRow.RowId)
        iRetVal = txtEmpCode.Text.ToString
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Runs when focus leaves the code box. A duplicate code clears the box and sets e.Cancel,
    ''' which keeps focus there. A blank code only shows a message and sets lAddErr, so the user can
    ''' move on but btnSave will refuse to save.
    ''' </summary>
    Private Sub txtId_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtEmpCode.Validating

        Dim cEmpCode As String

        cEmpCode = txtEmpCode.Text.ToString.Trim.ToUpper
        lAddErr = False

        If cEmpCode.ToString.Length > 0 Then
            ' The code is padded to the same 20-character key that LoadEmpRec and btnSave use, so
            ' the Find compares like with like.
            cEmpCode = FillInSpace(cEmpCode.ToString, 20)

            If TEmployeeTable.Find("EMPCODE:" & PrepareStr(cEmpCode.ToString), "EMPLOYEE_EMPCODE", False, False) = True Then
                lAddErr = True
                MsgBox("Employee Code Already on File. Please Enter a Unique Employee Code!", MsgBoxStyle.Critical, "Employee ID Validation")
                txtEmpCode.Clear()
                e.Cancel = True
            End If
        Else
            MsgBox("Blank Employee ID. Please Enter a Unique Employee ID!", MsgBoxStyle.Critical, "Employee ID Validation")
            lAddErr = True
        End If
        cEmpCode = Nothing
    End Sub
End Class
