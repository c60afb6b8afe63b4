Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class ChgPass

    ''' <summary>
    ''' Marks Enter as handled and sends a Tab keystroke, so Enter moves focus to the next control
    ''' in tab order instead of acting on the form.
    ''' </summary>
    Private Sub ChgPass_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub ChgPass_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtUserId, "Enter Current User Id")
        ToolTip.SetToolTip(txtPassword, "Enter Current Password")
        ToolTip.SetToolTip(txtNewPassword, "Enter New Password")
        ToolTip.SetToolTip(txtRetype, "Re-Type your New Password")
        ToolTip.SetToolTip(btnLogin, "Save Changed Password")
        ToolTip.SetToolTip(btnExit, "Cancel and Exit Change Password")
        System.Windows.Forms.Cursor.Current = Cursors.Default
        ' The id box is disabled and filled from iUserId, so only the current user's password can
        ' be changed; typing starts in the old-password box.
        txtUserId.Enabled = False
        txtUserId.Text = iUserId.ToString
        txtPassword.Focus()

    End Sub

    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        Dim sUser As String
        Dim sOldPwd As String
        Dim sNewPwd As String
        Dim sRetype As String

        ' Both new-password entries are trimmed and upper-cased before comparing, so "abc "
        ' matches "ABC". An empty new password skips the match check.
        sNewPwd = txtNewPassword.Text.ToString.Trim.ToUpper
        sRetype = txtRetype.Text.ToString.Trim.ToUpper
        If sNewPwd.ToString.Length > 0 Then
            If sNewPwd.ToString <> sRetype.ToString Then
                MsgBox("New Password does not match Re-Type Password", MsgBoxStyle.Critical, "Change Password")
                Exit Sub
            End If
        End If

        sUser = txtUserId.Text.ToString.Trim.ToUpper
        If sUser.ToString.Length > 0 Then
            ' Ids shorter than ten characters go through FillInSpace with width 10 before the
            ' LOGINID lookup.
            If sUser.ToString.Length < 10 Then
                sUser = FillInSpace(sUser.ToString, 10)
            End If
            sOldPwd = txtPassword.Text.ToString.Trim.ToUpper
            ' If no record is found, the click does nothing and shows no message. The stored
            ' password is also trimmed and upper-cased, so the old-password check ignores case and
            ' surrounding spaces.
            If TPassWdTable.Find("LOGINID:" & SysFunc.PrepareStr(sUser.ToString), "LOGINID", False, False) Then
                If GetStrData(TPassWdTable, "Password").ToString.Trim.ToUpper.ToString = sOldPwd.ToString Then 'valid ID, try to update password
                    ' The record is written only while locked: put, post, then unlock by row id.
                    ' After that, iPassword is updated and an OK result closes the dialog.
                    If LockRecord(TPassWdTable, "System User Record") Then
                        TPassWdTable.PutString("Password", sNewPwd.ToString)
                        TPassWdTable.Post()
                        TPassWdTable.Unlock(TPassWdTable.CurrentRow.RowId)
                        iPassword = sNewPwd.ToString
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                    Else
                        MsgBox("User Record Locked by Another User Cannot Update User File!", MsgBoxStyle.Critical, "Change Password")
                    End If
                Else
                    MsgBox("Error in User Password", MsgBoxStyle.Critical, "Change Password")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Closes the dialog with Cancel and writes nothing to the password table.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
