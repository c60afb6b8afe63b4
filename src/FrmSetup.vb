''' <summary>
''' Shows the getting-started screen and keeps its "open after login" check box in step with the
''' OpenHelp column of the first system values row. The box is loaded when the form opens and
''' written back while it closes.
''' </summary>
Public Class FrmSetup

    Private Sub FrmSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.chkOpenHelp, "Uncheck to stop this screen from showing after you log in")
        ToolTip.SetToolTip(Me.btnExit, "Close the Getting Started Screen")
        TSysValueTable.First()
        Me.chkOpenHelp.Checked = GetBooleanData(TSysValueTable, "OpenHelp")
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Setting DialogResult closes a modal form, and closing runs FrmSetup_FormClosing, where
        ' the check box is saved.
        Me.DialogResult = System.Windows.Forms.DialogResult.No
    End Sub

    ''' <summary>
    ''' The check box is written back to SYSVALUE.OpenHelp, which FrmMain reads after each login.
    ''' </summary>
    Private Sub FrmSetup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        TSysValueTable.First()
        ' Because of AndAlso, a lock is tried only when the box changed. An unchanged box writes
        ' nothing, and a failed lock drops the change.
        If Me.chkOpenHelp.Checked <> GetBooleanData(TSysValueTable, "OpenHelp") AndAlso LockRecord(TSysValueTable, "System Defaults Record") Then
            TSysValueTable.PutBoolean("OpenHelp", Me.chkOpenHelp.Checked)
            TSysValueTable.Post()
            TSysValueTable.Unlock(TSysValueTable.CurrentRow.RowId)
        End If
    End Sub

End Class
