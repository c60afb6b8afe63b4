''' <summary>
''' Company-profile form over the single system-defaults record. The shared GetFields and PutFields
''' move values between that record and any form's check boxes and text boxes whose Tag names a
''' column, so another form can reuse them. Load reads the tagged fields and then sets the due-days
''' number and the cheque-date check box from their own columns. Save writes the tagged fields
''' through PutFields, which leaves the record locked, adds those two columns, posts and unlocks,
''' then calls SysFunc.LoadDefaults.
''' </summary>
Public Class SysValue

    ''' <summary>
    ''' Each text box and check box carries its SYSVALUE column name in Tag, so one walk over the
    ''' controls reads the system record into the form (FrmSMTP uses it as well).
    ''' </summary>
    Friend Shared Sub GetFields(ByVal oForm As Form)
        ' An empty table gets one blank record first, so the reads below and later saves have a
        ' row to work on.
        If TSysValueTable.RowCount = 0 Then
            TSysValueTable.Insert()
            TSysValueTable.Post()
        End If
        ' Only the first record is used.
        TSysValueTable.First()
        ' oForm.Controls holds only the form's direct children, so tagged controls inside a panel
        ' or group box are neither read nor written.
        For Each c As Control In oForm.Controls
            If TypeOf c Is CheckBox AndAlso c.Tag IsNot Nothing Then
                CType(c, CheckBox).Checked = GetBooleanData(TSysValueTable, c.Tag.ToString)
            ElseIf TypeOf c Is TextBox AndAlso c.Tag IsNot Nothing Then
                c.Text = GetStrData(TSysValueTable, c.Tag.ToString).ToString.Trim
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes the tagged controls into the locked system record; the caller posts and unlocks.
    ''' </summary>
    Friend Shared Function PutFields(ByVal oForm As Form) As Boolean
        TSysValueTable.First()
        ' If the lock is refused nothing is written and False comes back; on True the record stays
        ' locked and unposted.
        If LockRecord(TSysValueTable, "System Defaults Record") = False Then Return False
        For Each c As Control In oForm.Controls
            If TypeOf c Is CheckBox AndAlso c.Tag IsNot Nothing Then
                TSysValueTable.PutBoolean(c.Tag.ToString, CType(c, CheckBox).Checked)
            ElseIf TypeOf c Is TextBox AndAlso c.Tag IsNot Nothing Then
                TSysValueTable.PutString(c.Tag.ToString, c.Text.ToString.Trim)
            End If
        Next
        Return True
    End Function

    Private Sub SysValue_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub SysValue_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(txtCompany, "Enter Company Name printed on Invoices and Reports")
        ToolTip.SetToolTip(txtPhone, "Enter Phone Number, digits only. The first three digits are the default area code")
        ToolTip.SetToolTip(txtTerms, "Enter Terms printed on Invoices")
        ToolTip.SetToolTip(txtInvText, "Enter Text printed at the bottom of Invoices")
        ToolTip.SetToolTip(C1NDueDays, "Enter number of days an invoice is due after the invoice date")
        ToolTip.SetToolTip(chkCheqDate, "Check to print the cheque date as text instead of digit boxes")
        ToolTip.SetToolTip(btnSave, "Save Company Profile and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit Company Profile Screen")
        GetFields(Me)
        ' DueDays is read as a Double and shown as a whole number; CInt rounds halves to even, so
        ' 30.5 shows as 30.
        C1NDueDays.Value = CInt(GetDoubleData(TSysValueTable, "DueDays"))
        ' The box is checked when CheqFile begins with DATE in any letter case.
        chkCheqDate.Checked = Mid(GetStrData(TSysValueTable, "CheqFile").ToString, 1, 4).ToUpper = "DATE"
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.No
    End Sub

    ''' <summary>
    ''' After the save LoadDefaults refreshes iClientName, which FrmMain puts in the title.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If PutFields(Me) Then
            TSysValueTable.PutDouble("DueDays", CDbl(C1NDueDays.Value))
            ' CheqFile is written as exactly DATE or an empty string, so any other value held
            ' there is replaced.
            TSysValueTable.PutString("CheqFile", If(chkCheqDate.Checked, "DATE", ""))
            TSysValueTable.Post()
            TSysValueTable.Unlock(TSysValueTable.CurrentRow.RowId)
        End If
        ' LoadDefaults runs and the dialog closes with OK even when PutFields returned False and
        ' nothing was written.
        SysFunc.LoadDefaults()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
