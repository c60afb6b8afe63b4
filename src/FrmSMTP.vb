''' <summary>
''' Edits the outgoing mail server settings kept in the system values table. On load,
''' SysValue.GetFields fills the form's fields and the port is read separately from the SMTPPort
''' column. Save writes the port, posts and unlocks only when SysValue.PutFields returns True.
''' </summary>
Public Class FrmSMTP

    Private Sub FrmSMTP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is marked handled and a Tab keystroke is sent in its place, so Enter moves to the
        ' next field.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub FrmSMTP_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(txtSMTPServer, "Enter the name of your outgoing (SMTP) mail server")
        ToolTip.SetToolTip(txtSMTPUser, "Enter the user name if the server needs one")
        ToolTip.SetToolTip(txtSMTPPass, "Enter the password if the server needs one")
        ToolTip.SetToolTip(C1NSMTPPort, "Enter the server port. 0 uses port 25")
        ToolTip.SetToolTip(chkSmtpSSL, "Check if the server needs a secure (SSL) connection")
        ToolTip.SetToolTip(btnSave, "Save E-Mail Defaults and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit E-Mail Defaults Screen")
        SysValue.GetFields(Me)
        ' The port is read as a 32-bit value here and written back as a 64-bit value in
        ' btnSave_Click.
        C1NSMTPPort.Value = GetInt32Data(TSysValueTable, "SMTPPort")
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If SysValue.PutFields(Me) Then
            TSysValueTable.PutInt64("SMTPPort", CLng(C1NSMTPPort.Value))
            TSysValueTable.Post()
            TSysValueTable.Unlock(TSysValueTable.CurrentRow.RowId)
        End If
        ' The form closes whether or not PutFields succeeded, so edits are dropped when it returns
        ' False.
        Me.Close()
    End Sub

End Class
