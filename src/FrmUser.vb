''' <summary>
''' Maintains the PASSWD table of system users through a grid and an edit panel. Load builds one
''' access-right combo box per area, clears the panel and fills the grid. Add or Edit fills the
''' panel and sets lNewUser. Save uses that flag to either insert a new row or lock and update the
''' found one. Save and Delete both refill the grid afterwards.
''' </summary>
Public Class FrmUser

    ''' <summary>
    ''' One box a position of the rights string, in the order of the SysVar constants
    ''' INVOICE_SUPERVISOR .. SYSTEM_MAINTENANCE.
    ''' </summary>
    Friend cboRight(8) As ComboBox
    ''' <summary>
    ''' There are nine labels, one for each index 0 to 8 of cboRight.
    ''' </summary>
    Private ReadOnly aRight() As String = {"Supervisor", "Customer", "Invoice", "Receipts", "Tables", "A/P Invoice", "A/P Payment", "Reports", "System"}
    ''' <summary>
    ''' This is True after Add and False after Edit or Save. Save relies on it to choose between
    ''' inserting and updating.
    ''' </summary>
    Private lNewUser As Boolean

#Region "Open Databases"
    Private Sub OpenDatabases()
        ' Column 0 is the login id that Edit and Delete read.
        LookCust.FillGrid(DbGUser, "SELECT LOGINID, USERNAME, EMAIL FROM PASSWD ORDER BY LOGINID", "PASSWD", "System User")
    End Sub
#End Region

    Private Sub FrmUser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub FrmUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For i As Integer = 0 To 8
            ' In the column of the designer's labels and boxes, as the form's scaling left them.
            Controls.Add(New Label With {.Text = aRight(i) & ":", .Location = New Point(Label6.Left, 192 + 26 * i), .Size = New Size(Label6.Width, 21), .TextAlign = ContentAlignment.MiddleRight})
            cboRight(i) = New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(txtLoginId.Left, 192 + 26 * i), .Size = New Size(120, 21)}
            ' The item order W, V, N matches the "WVN" lookup in ShowUser. Save keeps only the
            ' first letter of the chosen item.
            cboRight(i).Items.AddRange(New Object() {"W - Write", "V - View", "N - None"})
            Controls.Add(cboRight(i))
        Next
        ToolTip.SetToolTip(btnAdd, "Add New System User")
        ToolTip.SetToolTip(btnEdit, "Edit System User Highlighted")
        ToolTip.SetToolTip(btnSave, "Save System User Record")
        ToolTip.SetToolTip(btnDel, "Delete System User Highlighted")
        ToolTip.SetToolTip(BtnExit, "Close and Exit System User Screen")
        ToolTip.SetToolTip(cboRight(0), "Write on Supervisor gives access to every screen")
        ShowUser("", "", "", "", "")
        OpenDatabases()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub ShowUser(ByVal cId As String, ByVal cName As String, ByVal cPwd As String, ByVal cMail As String, ByVal cRight As String)
        txtLoginId.Text = cId
        txtUserName.Text = cName
        txtPassword.Text = cPwd
        txtRetype.Text = cPwd
        txtEMail.Text = cMail
        For i As Integer = 0 To 8
            ' Padding with nine N's makes a short or empty rights string read as None. For
            ' example, "WV" at i = 2 takes "N" and gives index 2. A letter outside W, V and N
            ' gives -1, which is also mapped to None.
            Dim n As Integer = "WVN".IndexOf(Mid(cRight & "NNNNNNNNN", i + 1, 1))
            cboRight(i).SelectedIndex = If(n < 0, 2, n)
        Next
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If Not SysFunc.ScrAccess(1, "W") Then Exit Sub
        lNewUser = True
        ShowUser("", "", "", "", "")
        txtLoginId.Enabled = True
        txtLoginId.Focus()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click, DbGUser.DoubleClick
        ' A negative Bookmark is treated as no row selected.
        If DbGUser.Bookmark < 0 Then Exit Sub
        ' The id from column 0 goes through FillInSpace with 10, the same form used by the Save
        ' and Delete lookups.
        Dim cId As String = SysFunc.FillInSpace(DbGUser(DbGUser.Bookmark, 0).ToString.Trim.ToUpper, 10)
        If TPassWdTable.Find("LOGINID:" & SysFunc.PrepareStr(cId), "LOGINID", False, False) Then
            lNewUser = False
            ShowUser(cId.Trim, GetStrData(TPassWdTable, "UserName").Trim, GetStrData(TPassWdTable, "Password").Trim, _
                     GetStrData(TPassWdTable, "EMail").Trim, GetStrData(TPassWdTable, "UserRight").Trim)
            ' The login id is the key, so an existing user keeps it.
            txtLoginId.Enabled = False
            txtUserName.Focus()
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Not SysFunc.ScrAccess(1, "W") Then Exit Sub
        Dim cId As String = txtLoginId.Text.ToString.Trim.ToUpper
        Dim cRight As String = ""
        If cId.Length = 0 Then
            MsgBox("Blank Login Id. Please Add a User or Edit the User Highlighted", MsgBoxStyle.Critical, "Save System User")
            Exit Sub
        End If
        ' The password check ignores case, and the password is stored upper-cased.
        If txtPassword.Text.ToString.Trim.ToUpper <> txtRetype.Text.ToString.Trim.ToUpper Then
            MsgBox("Password does not match Re-Type Password", MsgBoxStyle.Critical, "Save System User")
            Exit Sub
        End If
        cId = SysFunc.FillInSpace(cId, 10)
        Dim lFound As Boolean = TPassWdTable.Find("LOGINID:" & SysFunc.PrepareStr(cId), "LOGINID", False, False)
        ' A new id must not exist yet. An existing id must be found and locked; a missing row and
        ' a failed lock both show the locked message.
        If lNewUser Then
            If lFound Then
                MsgBox("User Id Already on File. Please Enter a Unique User Id!", MsgBoxStyle.Critical, "Save System User")
                Exit Sub
            End If
            TPassWdTable.Insert()
            TPassWdTable.PutString("LoginId", cId.Trim)
        ElseIf Not lFound OrElse Not LockRecord(TPassWdTable, "System User Record") Then
            MsgBox("System User Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save System User")
            Exit Sub
        End If
        ' The rights string is built from the first letter of each box. For example, Write, View,
        ' then seven None gives "WVNNNNNNN".
        For i As Integer = 0 To 8
            cRight = cRight & Mid(cboRight(i).Text, 1, 1)
        Next
        TPassWdTable.PutString("UserName", txtUserName.Text.ToString.Trim)
        TPassWdTable.PutString("Password", txtPassword.Text.ToString.Trim.ToUpper)
        TPassWdTable.PutString("EMail", txtEMail.Text.ToString.Trim)
        TPassWdTable.PutString("UserRight", cRight)
        TPassWdTable.Post()
        TPassWdTable.Unlock(TPassWdTable.CurrentRow.RowId)
        ' The user logged in keeps working under the rights just saved.
        If cId.Trim = iUserId Then
            iUserName = txtUserName.Text.ToString.Trim
            iUserRight = cRight
            iUserEmail = txtEMail.Text.ToString.Trim
            iPassword = txtPassword.Text.ToString.Trim.ToUpper
        End If
        lNewUser = False
        ' The panel is cleared and the grid refilled so that the saved user shows up.
        ShowUser("", "", "", "", "")
        OpenDatabases()
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If DbGUser.Bookmark < 0 Then Exit Sub
        If Not SysFunc.ScrAccess(1, "W") Then Exit Sub
        Dim cId As String = DbGUser(DbGUser.Bookmark, 0).ToString.Trim.ToUpper
        ' The grid id is compared before padding. Padding is applied only for the Find.
        If cId = iUserId Then
            MsgBox("Cannot Delete the User Logged In!", MsgBoxStyle.Critical, "Delete System User")
            Exit Sub
        End If
        If MsgBox("Delete System User " & cId & "?", MsgBoxStyle.YesNo, "Delete System User") <> MsgBoxResult.Yes Then Exit Sub
        ' The lock is tried only when the row is found. If either step fails, nothing is deleted
        ' and no message is shown.
        If TPassWdTable.Find("LOGINID:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cId, 10)), "LOGINID", False, False) AndAlso LockRecord(TPassWdTable, "System User Record") Then
            TPassWdTable.Delete()
            TPassWdTable.Post()
            TPassWdTable.Unlock(TPassWdTable.CurrentRow.RowId)
            OpenDatabases()
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

End Class
