''' <summary>
''' Adds or edits one payables type (APTYPE) for FrmApType. On save the code is returned in
''' iRetVal with OK; Cancel returns No with iRetVal blank.
''' </summary>
Public Class EditApCode
    ''' <summary>
    ''' The code passed in. On edit it is replaced in Load by its upper-case, FillInSpace form and
    ''' used again to find the row on save.
    ''' </summary>
    Private cApCode As String
    Private lNewApCode As Boolean
    ''' <summary>
    ''' Raised at the start of each code validation and cleared only when the code passes.
    ''' </summary>
    Private lAddErr As Boolean

    Friend Sub New(ByVal cCode As String, ByVal lNew As Boolean)
        InitializeComponent()
        cApCode = cCode.ToString
        lNewApCode = lNew
    End Sub

    Private Sub EditApCode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtApCode, "Enter a Unique Payable Type Code")
        ToolTip.SetToolTip(txtDescript, "Enter Payable Type description")
        ToolTip.SetToolTip(btnSave, "Save Payable Type Record and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit Payable Type Edit Screen")
        lAddErr = False
        ' A new type has nothing to load, so the fields stay blank and the code box stays enabled.
        If lNewApCode Then Exit Sub
        ' The code is upper-cased and padded to width 20 so that it matches the APTYPE_APCODE key.
        cApCode = SysFunc.FillInSpace(cApCode.Trim.ToUpper, 20)
        ' If the code is not found, the fields stay blank, and Save later shows the locked message
        ' because its own Find fails too.
        If TAPTypeTable.Find("APCODE:" & SysFunc.PrepareStr(cApCode), "APTYPE_APCODE", False, False) Then
            txtApCode.Text = DBFOpen.GetStrData(TAPTypeTable, "ApCode").ToString.Trim
            txtDescript.Text = DBFOpen.GetStrData(TAPTypeTable, "Descript").ToString.Trim
            ' The code is the key, so only the description of an existing type can change.
            txtApCode.Enabled = False
        End If
    End Sub

    Private Sub EditApCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        iRetVal = ""
        Me.DialogResult = DialogResult.No
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' A new code is checked again here, since a click does not always leave the code box.
        If lNewApCode Then txtApCode_Validating(txtApCode, New System.ComponentModel.CancelEventArgs)
        ' When editing, lAddErr is still False from Load, because the disabled code box is never
        ' validated.
        If lAddErr Then
            MsgBox("Error in Payable Type Entered.  Please Re-Enter Payable Type", MsgBoxStyle.Critical, "Add Payable Type Record")
            Exit Sub
        End If
        If lNewApCode Then
            TAPTypeTable.Insert()
        ElseIf Not TAPTypeTable.Find("APCODE:" & SysFunc.PrepareStr(cApCode), "APTYPE_APCODE", False, False) OrElse Not DBFOpen.LockRecord(TAPTypeTable, "Payable Type Record") Then
            MsgBox("Payable Type Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Payable Type Record")
            Exit Sub
        End If
        TAPTypeTable.PutString("ApCode", txtApCode.Text.Trim.ToUpper)
        ' Only the code is trimmed and upper-cased; the description is stored as typed.
        TAPTypeTable.PutString("Descript", txtDescript.Text)
        TAPTypeTable.Post()
        ' Unlock after Post releases the lock taken by LockRecord on an edit.
        TAPTypeTable.Unlock(TAPTypeTable.CurrentRow.RowId)
        iRetVal = txtApCode.Text
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub txtApCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtApCode.Validating
        ' The code is trimmed and upper-cased here and padded only for the lookup, so "ab " is
        ' checked as the key "AB" padded to 20.
        Dim cCode As String = txtApCode.Text.Trim.ToUpper
        lAddErr = True
        ' A blank code does not cancel, so focus can leave, but lAddErr stays True and Save
        ' refuses the record.
        If cCode.Length = 0 Then
            MsgBox("Blank Payable Type. Please Enter a Unique Payable Type!", MsgBoxStyle.Critical, "Payable Type Validation")
        ElseIf TAPTypeTable.Find("APCODE:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cCode, 20)), "APTYPE_APCODE", False, False) Then
            MsgBox("Payable Type Already on File. Please Enter a Unique Payable Type!", MsgBoxStyle.Critical, "Payable Type Validation")
            txtApCode.Clear()
            e.Cancel = True
        Else
            lAddErr = False
        End If
    End Sub
End Class
