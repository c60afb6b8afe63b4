' Renames an employee code everywhere it appears in the INVOICE, CUSTOMER and EMPLOYEE tables. The
' user types the FROM ID or picks it from the LookEmp browse dialog, and leaving that box shows
' the matching employee's name from TEmployeeTable. btnMerge_Click checks both IDs, asks for
' confirmation and calls ChangeEmpId, which asks again and then runs the three UPDATEs in one
' transaction. Any ID shorter than 20 characters goes through FillInSpace with width 20 before
' every lookup and update, so lookups and updates use that form rather than the raw text.
Imports SysFunc
Imports DBFOpen
Imports VistaDB.Provider
Imports System.ComponentModel
Public Class ChgEmp
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub LookFromEmpId()
        ' iStrData is reset before the dialog opens and is read back as the selection only when
        ' the dialog returns OK, so an earlier selection is not copied into the box by mistake.
        iStrData = " "
        Dim oJob As New LookEmp(txtFromEmpId.Text.ToString)

        If oJob.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFromEmpId.Text = iStrData.ToString
        End If
        oJob.Dispose()
    End Sub
    Private Sub ChgEmp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Change Employee ID")
        ToolTip.SetToolTip(btnMerge, "Change FROM Employee ID to New Employee ID")
        ToolTip.SetToolTip(txtFromEmpId, "Employee ID to change From. Press F5 or Double Click to Browse Employee File")
        ToolTip.SetToolTip(txtToEmpId, "Employee ID to Change TO")
        ' Both boxes force upper case, and the validator also calls ToUpper, so lookups always see
        ' upper-case IDs.
        txtFromEmpId.CharacterCasing = CharacterCasing.Upper
        txtToEmpId.CharacterCasing = CharacterCasing.Upper
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub ChgEmp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter (character 13) is swallowed and replaced by a Tab keystroke, so pressing Enter
        ' moves to the next field.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnMerge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMerge.Click
        Dim sFrmString As String = txtFromEmpId.Text.ToString.Trim
        Dim sToString As String = txtToEmpId.Text.ToString.Trim
        ' Both IDs must be non-empty after Trim. If both are blank, the else branch reports only
        ' the FROM ID.
        If sFrmString.ToString.Length > 0 And sToString.ToString.Length > 0 Then
            If sFrmString.ToString.Length < 20 Then
                sFrmString = FillInSpace(sFrmString.ToString, 20)
            End If
            If sToString.ToString.Length < 20 Then
                sToString = FillInSpace(sToString.ToString, 20)
            End If
            ' The FROM ID must exist and the TO ID must not, so the rename cannot merge two
            ' employees. For example, FROM "A1" with an existing TO "B2" stops here and changes
            ' nothing.
            If TEmployeeTable.Find("ID:" & PrepareStr(sFrmString.ToString), "EMPLOYEE_EMPCODE", False, False) = False Then
                MsgBox("FROM Employee ID NOT on File.", MsgBoxStyle.Critical, "Employee ID Validation")
            Else
                If TEmployeeTable.Find("ID:" & PrepareStr(sToString.ToString), "EMPLOYEE_EMPCODE", False, False) = True Then
                    MsgBox("To Employee ID already on file. Please Enter a Unique Employee ID that is not on file.", MsgBoxStyle.Critical, "Employee ID Validation")
                Else
                    ' This is the first of two confirmations, because ChangeEmpId asks "Are You
                    ' Sure?" again before it writes anything.
                    If MsgBox("Cannot Reverse this procedure. Change Employee ID?", MsgBoxStyle.YesNo, "Change Employee ID") = MsgBoxResult.Yes Then
                        ChangeEmpId()
                    End If
                End If
            End If
        Else
            If sFrmString.ToString.Length = 0 Then
                MsgBox("From Employee ID Blank!", MsgBoxStyle.Critical, "Change Employee ID")
            ElseIf sToString.ToString.Length = 0 Then
                MsgBox("To Employee ID Blank!", MsgBoxStyle.Critical, "Change Employee ID")
            End If
        End If
        sFrmString = Nothing
        sToString = Nothing

    End Sub

    Private Sub txtFromEmpId_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFromEmpId.DoubleClick
        LookFromEmpId()
    End Sub

    Private Sub txtFromEmpId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFromEmpId.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookFromEmpId()
        End If
    End Sub

    Private Sub txtFromEmpId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFromEmpId.Validating
        ' An empty box skips the check entirely, so the user can leave the field blank and the
        ' blank is caught later by btnMerge_Click.
        Dim sCode As String = txtFromEmpId.Text.ToString.ToUpper.Trim
        lblFromEmpId.ResetText()
        If sCode.ToString.Length > 0 Then
            If sCode.ToString.Length < 20 Then
                sCode = FillInSpace(sCode.ToString, 20)
            End If
            If TEmployeeTable.Find("ID:" & PrepareStr(sCode.ToString), "EMPLOYEE_EMPCODE", False, False) = True Then
                ' On a hit, the label shows the first and last name taken from the record Find
                ' located, trimmed and joined by a space.
                lblFromEmpId.Text = GetStrData(TEmployeeTable, "FirstName").ToString.Trim & " " & GetStrData(TEmployeeTable, "LastName").ToString.Trim
            Else
                MsgBox("From Employee ID NOT on File.", MsgBoxStyle.Critical, "Employee ID Validation")
                txtFromEmpId.Clear()
                ' Clearing the box and setting e.Cancel keeps focus in the FROM box until a valid
                ' ID or an empty value is entered.
                e.Cancel = True
            End If
        End If
        sCode = Nothing
    End Sub
    Private Sub ChangeEmpId()
        ' Answering No returns before any field, label or button is touched.
        If MsgBox("Are You Sure?", MsgBoxStyle.YesNo, "Change Employee ID") = MsgBoxResult.No Then Exit Sub
        Dim sFrmString As String = txtFromEmpId.Text.ToString.Trim
        Dim sToString As String = txtToEmpId.Text.ToString.Trim

        If sFrmString.ToString.Length < 20 Then
            sFrmString = FillInSpace(sFrmString.ToString, 20)
        End If
        If sToString.ToString.Length < 20 Then
            sToString = FillInSpace(sToString.ToString, 20)
        End If
        ' The message is shown and the controls are disabled so the IDs cannot be edited and the
        ' button cannot be clicked again while the updates run. They are re-enabled after the Try
        ' block whatever the outcome.
        lblMsg.Visible = True
        lblMsg.Text = "Processing Employee ID and all Linked Records...."
        lblMsg.Refresh()
        Cursor.Current = Cursors.Hand
        btnMerge.Enabled = False
        btnExit.Enabled = False
        txtFromEmpId.Enabled = False
        txtToEmpId.Enabled = False
        ' The UPDATEs run in one transaction; if one throws, closing the connection rolls back
        ' the ones before it.
        Dim cnConnection As New VistaDBConnection
        Dim oDA As VistaDBDataAdapter = Nothing
        Try
            cnConnection.ConnectionString = ConStr("W")
            cnConnection.Open()
            Dim oTran As VistaDBTransaction = cnConnection.BeginTransaction()
            'Updating Invoice Table
            oDA = New VistaDBDataAdapter
            ' INVOICE, CUSTOMER and EMPLOYEE are updated in that order, each by a fresh adapter
            ' whose command is bound to the shared transaction. The IDs are passed as parameters
            ' in their FillInSpace form.
            oDA.UpdateCommand = New VistaDBCommand("UPDATE INVOICE SET EMPCODE = @ToEmpCode WHERE EMPCODE = @FromEmpCode", cnConnection)
            oDA.UpdateCommand.Transaction = oTran
            oDA.UpdateCommand.Parameters.AddWithValue("@ToEmpCode", sToString.ToString)
            oDA.UpdateCommand.Parameters.AddWithValue("@FromEmpCode", sFrmString.ToString)
            oDA.UpdateCommand.ExecuteNonQuery()
            'Updating Customer Table
            oDA = New VistaDBDataAdapter
            oDA.UpdateCommand = New VistaDBCommand("UPDATE CUSTOMER SET EMPCODE = @ToEmpCode WHERE EMPCODE = @FromEmpCode", cnConnection)
            oDA.UpdateCommand.Transaction = oTran
            oDA.UpdateCommand.Parameters.AddWithValue("@ToEmpCode", sToString.ToString)
            oDA.UpdateCommand.Parameters.AddWithValue("@FromEmpCode", sFrmString.ToString)
            oDA.UpdateCommand.ExecuteNonQuery()
            'Updating Employee Table
            oDA = New VistaDBDataAdapter
            oDA.UpdateCommand = New VistaDBCommand("UPDATE EMPLOYEE SET EMPCODE = @ToEmpCode WHERE EMPCODE = @FromEmpCode", cnConnection)
            oDA.UpdateCommand.Transaction = oTran
            oDA.UpdateCommand.Parameters.AddWithValue("@ToEmpCode", sToString.ToString)
            oDA.UpdateCommand.Parameters.AddWithValue("@FromEmpCode", sFrmString.ToString)
            oDA.UpdateCommand.ExecuteNonQuery()
            ' Commit is reached only after all three UPDATEs return without throwing.
            oTran.Commit()
            MsgBox("Employee ID Change Complete", MsgBoxStyle.OkOnly, "Change Employee ID")
        Catch ex As Exception
            ' Any exception, whether on open, begin or update, is shown with its message, and the
            ' success message is skipped.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Employee Database Connection - SQL Error")
        Finally
            If oDA IsNot Nothing Then oDA.Dispose()
            cnConnection.Dispose()
        End Try
        ' This part runs after both success and failure, so the form is always usable again for
        ' another attempt.
        btnMerge.Enabled = True
        btnExit.Enabled = True
        txtFromEmpId.Enabled = True
        txtToEmpId.Enabled = True
        lblMsg.Visible = False
        sFrmString = Nothing
        sToString = Nothing
        GC.Collect()
        Cursor.Current = Cursors.Default
    End Sub

End Class
