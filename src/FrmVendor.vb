''' <summary>
''' Vendor maintenance: lists and searches vendors, and adds, changes and deletes them in the
''' fields below the grid. Each field box carries its VENDOR column name in Tag.
''' </summary>
Public Class FrmVendor

    ' True while a new vendor is entered; the code box is then open and must hold a new code.
    Private lNew As Boolean

    ''' <summary>
    ''' FindRows treats any mode but "NAME" as a code search, so "CODE" lists rows where VENDOR LIKE
    ''' the pattern, ordered by VENDOR; a search of " " trims to "" and becomes "%", which lists
    ''' every vendor.
    ''' </summary>
    Private Sub OpenDatabases(ByVal cSearch As String, ByVal cWhich As String)
        ' VENDOR must stay the first field, because edit, delete and envelope read it from grid
        ' column 0.
        LookCust.FindRows(DbGVend, "VENDOR", "VENDOR, NAME, ADDR1, CITY, CONTACT, PHONE, CELLNO, FAX", "NAME", cSearch, cWhich)
    End Sub

    ''' <summary>
    ''' Only text boxes placed directly in gbVendor are cleared, the same set that edit and save
    ''' walk.
    ''' </summary>
    Private Sub ClearRec(ByVal lAdd As Boolean)
        For Each oTxt As TextBox In gbVendor.Controls.OfType(Of TextBox)()
            oTxt.Clear()
        Next
        ' btnSave_Click branches on lNew; while editing, the code box is locked so the code saved
        ' is the one the row was found by.
        lNew = lAdd
        txtVendor.Enabled = lAdd
    End Sub

    ''' <summary>
    ''' Finds the vendor by its code, padded to 20 as VENDOR_VENDOR stores it.
    ''' </summary>
    Private Function FindVendor(ByVal cCode As String) As Boolean
        Return TVendorTable.Find("VENDOR:" & PrepareStr(FillInSpace(cCode.ToString, 20)), "VENDOR_VENDOR", False, False)
    End Function

    Private Sub FrmVendor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtSchCode, "Enter Vendor Code you are looking for")
        ToolTip.SetToolTip(txtSchName, "Enter Vendor Name you are looking for")
        ToolTip.SetToolTip(btnAdd, "Clear the fields to Add a New Vendor")
        ToolTip.SetToolTip(btnEdit, "Edit Vendor Record Highlighted")
        ToolTip.SetToolTip(btnSave, "Save Vendor Record")
        ToolTip.SetToolTip(btnDel, "Delete Vendor Record Highlighted")
        ToolTip.SetToolTip(btnEnv, "Print Vendor Address on Envelope")
        ToolTip.SetToolTip(btnBrowse, "View All Vendor Records")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Vendor Profile Screen")
        ' The form opens with the full list and in add mode.
        OpenDatabases(" ", "CODE")
        ClearRec(True)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub FrmVendor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyPreview lets the form see Enter first and turn it into Tab.
        If e.KeyChar = CChar(ChrW(Keys.Return)) Then
            ' Handled drops the Enter character so the focused box does not get it.
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ClearRec(True)
        txtVendor.Focus()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click, DbGVend.DoubleClick
        ' A negative Bookmark means no current row; the Find also positions TVendorTable on the
        ' row GetStrData reads below.
        If DbGVend.Bookmark >= 0 AndAlso FindVendor(DbGVend(DbGVend.Bookmark, 0).ToString) Then
            ' ClearRec runs first, because afterwards it would wipe the values just loaded.
            ClearRec(False)
            For Each oTxt As TextBox In gbVendor.Controls.OfType(Of TextBox)()
                ' Trim drops the padding the stored columns carry.
                oTxt.Text = GetStrData(TVendorTable, oTxt.Tag).ToString.Trim
            Next
            txtName.Focus()
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Nothing is saved unless ScrAccess allows it.
        If ScrAccess(5, "W") = False Then Exit Sub
        If lNew Then
            ' A new code must be given and must not be on file yet.
            If txtVendor.Text.Trim.Length = 0 OrElse FindVendor(txtVendor.Text) Then
                MsgBox("Blank or Duplicate Vendor Code. Please Enter a Unique Vendor Code!", MsgBoxStyle.Critical, "Save Vendor Record")
                Exit Sub
            End If
            ' Insert opens the new row before the loop below fills it; the code is upper-cased
            ' first so it is stored that way, e.g. "ab12 " is saved as "AB12".
            TVendorTable.Insert()
            txtVendor.Text = txtVendor.Text.Trim.ToUpper
        ElseIf FindVendor(txtVendor.Text) = False OrElse LockRecord(TVendorTable, "Vendor Record") = False Then
            MsgBox("Vendor Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Vendor Record")
            Exit Sub
        End If
        For Each oTxt As TextBox In gbVendor.Controls.OfType(Of TextBox)()
            ' Every box, the code included, is written into the column named by its Tag.
            TVendorTable.PutString(oTxt.Tag, oTxt.Text.ToString.Trim)
        Next
        TVendorTable.Post()
        ' After posting, the list is reloaded and the form goes back to add mode.
        TVendorTable.Unlock(TVendorTable.CurrentRow.RowId)
        OpenDatabases(" ", "CODE")
        ClearRec(True)
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If DbGVend.Bookmark < 0 OrElse ScrAccess(1, "W") = False Then Exit Sub
        If MsgBox("Delete Vendor Record Selected?", MsgBoxStyle.YesNo, "Delete Vendor Record") = MsgBoxResult.Yes Then
            ' The same 20-wide code keys all three look-ups below.
            Dim cCode As String = FillInSpace(DbGVend(DbGVend.Bookmark, 0).ToString, 20)
            ' A vendor with payable invoices or payments stays on file.
            If TPayableTable.Find("VENDOR:" & PrepareStr(cCode), "PAYABLE_VENDOR", True, False) _
                OrElse TPayCashTable.Find("VENDOR:" & PrepareStr(cCode), "PAYCASH_VENDOR", True, False) Then
                MsgBox("Vendor Code Linked to Payable Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Vendor Record")
            ElseIf FindVendor(cCode) AndAlso LockRecord(TVendorTable, "Vendor Record") Then
                TVendorTable.Delete()
                TVendorTable.Post()
                TVendorTable.Unlock(TVendorTable.CurrentRow.RowId)
                OpenDatabases(" ", "CODE")
                ClearRec(True)
            End If
        End If
    End Sub

    Private Sub btnEnv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnv.Click
        If DbGVend.Bookmark >= 0 Then
            ' The data set is handed to the envelope dialog and both are disposed once it closes.
            Dim DS As New DataSet
            Dim Envelop As New Envelope(DbGVend(DbGVend.Bookmark, 0).ToString, 0, "VENDOR", DS, False)
            Envelop.ShowDialog(Me)
            Envelop.Dispose()
            DS.Dispose()
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenDatabases(" ", "CODE")
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A blank search box leaves the grid as it is; clearing the other box keeps just one criterion
    ''' in view.
    ''' </summary>
    Private Sub txtSchCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchCode.Validating
        If txtSchCode.Text.Trim.Length > 0 Then
            txtSchName.Clear()
            OpenDatabases(txtSchCode.Text, "CODE")
        End If
    End Sub

    ''' <summary>
    ''' FindRows compares Upper(NAME), so the name search ignores case.
    ''' </summary>
    Private Sub txtSchName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchName.Validating
        If txtSchName.Text.Trim.Length > 0 Then
            txtSchCode.Clear()
            OpenDatabases(txtSchName.Text, "NAME")
        End If
    End Sub
End Class
