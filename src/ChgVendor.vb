' Renames a vendor code across the vendor table and its linked payable and cash-payment records.
' The From box can be filled by typing, or through the LookVend dialog opened with F5 or a double
' click. When it loses focus, it is checked against TVendorTable and the vendor name is shown. The
' Merge button checks that From exists and To does not, then after two confirmations ChangeVendor
' reads both boxes again and runs three parameterised UPDATEs in one VistaDB transaction. Codes
' shorter than 20 characters go through FillInSpace with width 20 before every lookup and update,
' so lookups and UPDATEs use the same form of each code.
Imports VistaDB.Provider


Public Class ChgVendor

    Private Sub LookFromVendor()
        Dim LookRec As LookVend
        ' iStrData is reset before the dialog opens, and its value is copied into the From box
        ' only when the dialog ends with OK, so Cancel leaves the typed text untouched.
        iStrData = " "
        LookRec = New LookVend(txtFromVendor.Text.ToString)
        LookRec.ShowDialog()
        If LookRec.DialogResult = Windows.Forms.DialogResult.OK Then
            txtFromVendor.Text = iStrData.ToString
        End If
        LookRec.Dispose()
        LookRec = Nothing
    End Sub


    Private Sub ChgVendor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Change Vendor Code")
        ToolTip.SetToolTip(btnMerge, "Change FROM Vendor Code to Vendor Code")
        ToolTip.SetToolTip(txtFromVendor, "Vendor Code to change From. Press F5 or Double Click to Browse Vendor File")
        ToolTip.SetToolTip(txtToVendor, "Vendor Code to Change TO")

        ' Forced upper casing means both codes reach btnMerge_Click and ChangeVendor already in
        ' capitals, although only the Validating handler also calls ToUpper itself.
        txtFromVendor.CharacterCasing = CharacterCasing.Upper
        txtToVendor.CharacterCasing = CharacterCasing.Upper
        Windows.Forms.Cursor.Current = Cursors.Default

    End Sub
    Private Sub ChgVendor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter (character 13) is swallowed and replaced by a Tab, so pressing Enter moves focus
        ' to the next control.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnMerge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMerge.Click
        Dim UpperFrom As String = ""
        Dim UpperTo As String = ""
        UpperFrom = txtFromVendor.Text.ToString.Trim
        UpperTo = txtToVendor.Text.ToString.Trim
        ' Both codes must be non-blank after trimming; otherwise one message is shown, naming the
        ' From box first when both are empty.
        If UpperFrom.ToString.Length > 0 And UpperTo.ToString.Length > 0 Then
            ' A code under 20 characters goes through FillInSpace with width 20 before lookup; for
            ' example "AB" becomes FillInSpace("AB", 20), while a code of 20 or more characters is
            ' used as is.
            If UpperFrom.ToString.Length < 20 Then UpperFrom = FillInSpace(UpperFrom.ToString, 20)
            If UpperTo.ToString.Length < 20 Then UpperTo = FillInSpace(UpperTo.ToString, 20)
            ' The key is "VENDOR:" plus PrepareStr of the code, searched on index VENDOR_VENDOR;
            ' the From code must exist and the To code must not, so the rename targets a code not
            ' yet on file.
            If Not TVendorTable.Find("VENDOR:" & PrepareStr(UpperFrom.ToString), "VENDOR_VENDOR", False, False) Then
                MsgBox("FROM Vendor Code NOT on File.", MsgBoxStyle.Critical, "Vendor Code Validation")
            Else
                If TVendorTable.Find("VENDOR:" & PrepareStr(UpperTo.ToString), "VENDOR_VENDOR", False, False) Then
                    MsgBox("To Vendor Code already on file. Please Enter a Unique Vendor Code that is not on file.", MsgBoxStyle.Critical, "Vendor Code Validation")
                Else
                    ' This is the first of two confirmations; ChangeVendor asks again before
                    ' touching the database.
                    If MsgBox("Cannot Reverse this procedure. Change Vendor Code?", MsgBoxStyle.YesNo, "Change Vendor Code") = MsgBoxResult.Yes Then
                        ChangeVendor()
                    End If
                End If
            End If
        Else
            If UpperFrom.ToString.Length = 0 Then
                MsgBox("From Vendor Code Blank!", MsgBoxStyle.Critical, "Change Vendor Code")
            Else
                If UpperTo.ToString.Length = 0 Then
                    MsgBox("To Vendor Code Blank!", MsgBoxStyle.Critical, "Change Vendor Code")
                End If
            End If
        End If
        UpperFrom = Nothing
        UpperTo = Nothing
    End Sub

    Private Sub txtFromVendor_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFromVendor.DoubleClick
        LookFromVendor()
    End Sub

    Private Sub txtFromVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFromVendor.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookFromVendor()
        End If
    End Sub

    Private Sub txtFromVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFromVendor.Validating
        Dim UpperFrom As String = ""
        UpperFrom = txtFromVendor.Text.ToString.ToUpper.Trim
        lblFromVendor.ResetText()
        ' A blank From box passes validation silently and leaves the name label empty;
        ' btnMerge_Click reports the blank instead.
        If UpperFrom.ToString.Length > 0 Then
            If UpperFrom.ToString.Length < 20 Then UpperFrom = FillInSpace(UpperFrom.ToString, 20)
            If TVendorTable.Find("VENDOR:" & PrepareStr(UpperFrom.ToString), "VENDOR_VENDOR", False, False) Then
                lblFromVendor.Text = GetStrData(TVendorTable, "Name").ToString.Trim
            Else
                MsgBox("From Vendor Code NOT on File.", MsgBoxStyle.Critical, "Vendor Code Validation")
                txtFromVendor.Text = ""
                ' Clearing the box and cancelling keeps focus here until a code on file, or
                ' nothing, is entered.
                e.Cancel = True
            End If
        End If
        UpperFrom = Nothing
    End Sub

    Private Sub ChangeVendor()
        ' Any answer other than No goes ahead with the rename.
        If MsgBox("Are You Sure?", MsgBoxStyle.YesNo, "Change Vendor Code") <> MsgBoxResult.No Then
            Dim UpperFrom As String = ""
            Dim UpperTo As String = ""
            ' The codes are read from the boxes again and padded the same way as in
            ' btnMerge_Click, so the UPDATE parameters match the values just validated.
            UpperFrom = txtFromVendor.Text.ToString.Trim
            UpperTo = txtToVendor.Text.ToString.Trim
            If UpperFrom.ToString.Length < 20 Then UpperFrom = FillInSpace(UpperFrom.ToString, 20)
            If UpperTo.ToString.Length < 20 Then UpperTo = FillInSpace(UpperTo.ToString, 20)
            ' The buttons and boxes are disabled while the update runs, so the form cannot be
            ' closed and the codes cannot be edited mid-rename; they are re-enabled after the Try
            ' block whether it succeeded or failed.
            lblMsg.Visible = True
            lblMsg.Text = "Processing Vendor Code and all Linked Records...."
            lblMsg.Refresh()
            Windows.Forms.Cursor.Current = Cursors.Hand
            btnMerge.Enabled = False
            btnExit.Enabled = False
            txtFromVendor.Enabled = False
            txtToVendor.Enabled = False

            Dim vcon As VistaDBConnection = Nothing
            Dim vcmd As VistaDBDataAdapter = Nothing
            Dim vtran As VistaDBTransaction = Nothing
            Dim Changed As Boolean = False
            Try

                vcon = New VistaDBConnection
                ' ConStr("W") supplies the connection string; the transaction begun on this
                ' connection is attached to each of the three commands below.
                vcon.ConnectionString = ConStr("W")
                vcon.Open()
                vcmd = New VistaDBDataAdapter
                vtran = vcon.BeginTransaction()

                ' PAYABLE and PAYCASH are renamed before the VENDOR row, and all UPDATEs run in
                ' one transaction. If a later statement throws, the earlier ones are rolled back.
                vcmd.UpdateCommand = New VistaDBCommand("UPDATE PAYABLE " & _
                        "SET VENDOR = @ToVendor" & _
                        " WHERE VENDOR = @FromVendor", vcon)
                vcmd.UpdateCommand.Transaction = vtran
                vcmd.UpdateCommand.Parameters.AddWithValue("@ToVendor", UpperTo.ToString)
                vcmd.UpdateCommand.Parameters.AddWithValue("@FromVendor", UpperFrom.ToString)
                vcmd.UpdateCommand.ExecuteNonQuery()

                vcmd.UpdateCommand = New VistaDBCommand("UPDATE PAYCASH " & _
                        "SET VENDOR = @ToVendor" & _
                        " WHERE VENDOR = @FromVendor", vcon)
                vcmd.UpdateCommand.Transaction = vtran
                vcmd.UpdateCommand.Parameters.AddWithValue("@ToVendor", UpperTo.ToString)
                vcmd.UpdateCommand.Parameters.AddWithValue("@FromVendor", UpperFrom.ToString)
                vcmd.UpdateCommand.ExecuteNonQuery()

                vcmd.UpdateCommand = New VistaDBCommand("UPDATE VENDOR " & _
                        "SET VENDOR = @ToVendor" & _
                        " WHERE VENDOR = @FromVendor", vcon)
                vcmd.UpdateCommand.Transaction = vtran
                vcmd.UpdateCommand.Parameters.AddWithValue("@ToVendor", UpperTo.ToString)
                vcmd.UpdateCommand.Parameters.AddWithValue("@FromVendor", UpperFrom.ToString)
                vcmd.UpdateCommand.ExecuteNonQuery()

                ' Changed is set only after Commit returns, so the completion message appears only
                ' when all three UPDATEs were committed.
                vtran.Commit()
                vtran = Nothing
                Changed = True
            Catch ex As Exception
                ' Rollback is tried only once a transaction exists; an error from Rollback itself
                ' is ignored, so the original exception message is still the one shown.
                If vtran IsNot Nothing Then
                    Try
                        vtran.Rollback()
                    Catch
                    End Try
                End If
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Vendor Database Connection - SQL Error")
            Finally
                ' Disposal sits in Finally so the adapter and connection are released on both
                ' success and failure.
                If vcmd IsNot Nothing Then vcmd.Dispose()
                If vcon IsNot Nothing Then vcon.Dispose()
            End Try

            UpperFrom = Nothing
            UpperTo = Nothing
            vcon = Nothing

            ' After a failure the controls are unlocked all the same, so the user can retry, but
            ' no completion message is shown.
            If Changed Then MsgBox("Vendor Code Change Complete", MsgBoxStyle.OkOnly, "Change Vendor Code")
            btnMerge.Enabled = True
            btnExit.Enabled = True
            txtFromVendor.Enabled = True
            txtToVendor.Enabled = True
            lblMsg.Visible = False
            GC.Collect()
            Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
End Class
