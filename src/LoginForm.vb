''' <summary>
''' Checks a user id and password against TPassWdTable and, on a match, fills the session globals
''' and closes with OK. A wrong pair shows a message and keeps the form open for another try. Exit
''' and the close box both close with No.
''' </summary>
Public Class LoginForm

    Private Sub LoginForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub LoginForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtUserId, "Enter your User Id")
        ToolTip.SetToolTip(txtPassword, "Enter your Password")
        ToolTip.SetToolTip(btnLogin, "Log in to the Company Data File")
        ToolTip.SetToolTip(btnExit, "Cancel and Exit the System")
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' The id and password are checked the way ChgPass checks them: the id upper-cased and padded
    ''' to 10 for the LOGINID index, the password compared upper-cased.
    ''' </summary>
    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        Dim sUser As String = txtUserId.Text.ToString.Trim.ToUpper
        ' An id of 10 or more characters is used as typed, e.g. "ann" becomes "ANN" padded to 10.
        If sUser.Length < 10 Then sUser = FillInSpace(sUser, 10)
        ' A blank id fails before the look-up, and the password is read only from a row that was
        ' found.
        If sUser.Trim.Length > 0 AndAlso TPassWdTable.Find("LOGINID:" & SysFunc.PrepareStr(sUser), "LOGINID", False, False) AndAlso _
           GetStrData(TPassWdTable, "Password").ToString.Trim.ToUpper = txtPassword.Text.ToString.Trim.ToUpper Then
            iUserId = sUser.Trim
            iUserName = GetStrData(TPassWdTable, "UserName").ToString.Trim
            iUserRight = GetStrData(TPassWdTable, "UserRight").ToString.Trim
            iUserEmail = GetStrData(TPassWdTable, "EMail").ToString.Trim
            ' The password is kept upper-cased, the way it was compared.
            iPassword = txtPassword.Text.ToString.Trim.ToUpper
            iLoginSuccess = True
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            MsgBox("Invalid User Id or Password", MsgBoxStyle.Critical, "System Login")
            ' Only the password is cleared, so the id can be corrected.
            txtPassword.Clear()
            txtUserId.Focus()
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    ''' <summary>
    ''' FrmMain ends the program only on No, so the close box must give No as well.
    ''' </summary>
    Private Sub LoginForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Me.DialogResult <> Windows.Forms.DialogResult.OK AndAlso Me.DialogResult <> Windows.Forms.DialogResult.No Then
            Me.DialogResult = Windows.Forms.DialogResult.No
        End If
    End Sub

End Class
