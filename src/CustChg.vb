Imports VistaDB.Provider

''' <summary>
''' Global › Change Customer Code: renames a customer code in every table that holds it.
''' </summary>
Public Class CustChg

    ''' <summary>
    ''' The double-click and F5 handlers both call this, so they open the same customer lookup,
    ''' seeded with the text already typed and searching on CUSTID, and pass txtFromCust to Pick.
    ''' </summary>
    Private Sub LookFromCust()
        Call New LookCust(txtFromCust.Text, "CUSTID").Pick(txtFromCust)
    End Sub

    Private Sub CustChg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Change Customer Code")
        ToolTip.SetToolTip(btnMerge, "Change FROM Customer Code to Customer Code")
        ToolTip.SetToolTip(txtFromCust, "Customer Code to change From. Press F5 or Double Click to Browse Customer File")
        ToolTip.SetToolTip(txtToCust, "Customer Code to Change TO")
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub CustChg_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Chr(13) is Enter, which is sent on as Tab so Enter moves to the next field.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnMerge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMerge.Click
        ' Both codes go through FillInSpace with width 20, the form used for the CUSTOMER_CUSTID
        ' lookups below and passed to the UPDATE parameters. The Length tests show that blank
        ' input comes back empty.
        Dim UpperFrom As String = FillInSpace(txtFromCust.Text, 20)
        Dim UpperTo As String = FillInSpace(txtToCust.Text, 20)
        ' The checks run in order, and the first one that fails shows its message and ends the
        ' click. The FROM code must exist and the TO code must not, so the rename can never fold
        ' two customers into one key.
        If UpperFrom.Length = 0 Then
            MsgBox("From Customer Code Blank!", MsgBoxStyle.Critical, "Change Customer Code")
        ElseIf UpperTo.Length = 0 Then
            MsgBox("To Customer Code Blank!", MsgBoxStyle.Critical, "Change Customer Code")
        ElseIf Not TCustomerTable.Find("CUST_ID:" & PrepareStr(UpperFrom), "CUSTOMER_CUSTID", False, False) Then
            MsgBox("FROM Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
        ElseIf TCustomerTable.Find("CUST_ID:" & PrepareStr(UpperTo), "CUSTOMER_CUSTID", False, False) Then
            MsgBox("To Customer Code already on file. Please Enter a Unique Customer Code that is not on file.", MsgBoxStyle.Critical, "Customer Code Validation")
        ElseIf MsgBox("Cannot Reverse this procedure. Change Customer Code?", MsgBoxStyle.YesNo, "Change Customer Code") = MsgBoxResult.Yes AndAlso
            MsgBox("Are You Sure?", MsgBoxStyle.YesNo, "Change Customer Code") = MsgBoxResult.Yes Then
            ' The two questions are chained with AndAlso, so "Are You Sure?" is asked only after
            ' Yes to the first. A No at either one stops before any table is touched.
            ChangeCustomer(UpperFrom, UpperTo)
        End If
    End Sub

    Private Sub txtFromCust_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFromCust.DoubleClick
        LookFromCust()
    End Sub

    Private Sub txtFromCust_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFromCust.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookFromCust()
        End If
    End Sub

    ''' <summary>
    ''' Leaving a blank box is allowed without a message, because btnMerge rejects a blank code. An
    ''' unknown code clears the box and cancels, which keeps focus in the field.
    ''' </summary>
    Private Sub txtFromCust_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFromCust.Validating
        Dim UpperFrom As String = FillInSpace(txtFromCust.Text, 20)
        lblFromCust.ResetText()
        If UpperFrom.Length > 0 Then
            If TCustomerTable.Find("CUST_ID:" & PrepareStr(UpperFrom), "CUSTOMER_CUSTID", False, False) Then
                ' Find left CUSTOMER positioned on the matched row, so the company name is read
                ' from that row.
                lblFromCust.Text = GetStrData(TCustomerTable, "Company").ToString.Trim
            Else
                MsgBox("From Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtFromCust.Text = ""
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rewrites CUST_ID in the linked tables first and in CUSTOMER last, in one transaction that
    ''' closing the connection rolls back when an UPDATE throws.
    ''' </summary>
    Private Sub ChangeCustomer(ByVal UpperFrom As String, ByVal UpperTo As String)
        ' Refresh paints the message at once, because the updates below run on the UI thread and
        ' the form will not repaint until they finish.
        lblMsg.Visible = True
        lblMsg.Text = "Processing Customer Code and all Linked Records...."
        lblMsg.Refresh()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' Both buttons stay disabled for the whole run, so neither another change nor closing the
        ' form can start part way through.
        btnMerge.Enabled = False
        btnExit.Enabled = False
        Try
            ' A separate connection is opened here and the rename runs as SQL statements rather
            ' than through the shared table objects used for the lookups.
            Using vcon As New VistaDBConnection With {.ConnectionString = ConStr("W")}
                vcon.Open()
                Dim vtran As VistaDBTransaction = vcon.BeginTransaction()
                ' A table with no rows for the code simply has zero rows affected, so the loop
                ' does not need to know which tables hold the customer.
                For Each cTable As String In {"INVOICE", "TRANS", "OFFSET", "RECEIPTS", "CUSTOMER"}
                    ' Only the fixed table names are concatenated into the SQL; both codes are
                    ' passed as parameters.
                    Dim vcmd As New VistaDBCommand("UPDATE " & cTable & " SET CUST_ID = @ToCust WHERE CUST_ID = @FromCust", vcon) With {.Transaction = vtran}
                    vcmd.Parameters.AddWithValue("@ToCust", UpperTo)
                    vcmd.Parameters.AddWithValue("@FromCust", UpperFrom)
                    vcmd.ExecuteNonQuery()
                Next
                ' Commit is reached only after all five UPDATEs succeed, because an exception
                ' jumps to Catch first.
                vtran.Commit()
            End Using
            MsgBox("Customer Code Change Complete", MsgBoxStyle.OkOnly, "Change Customer Code")
        Catch ex As Exception
            ' Any failure, whether opening the connection or running an UPDATE, is shown with its
            ' message, and the form stays open.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Customer Database Connection - SQL Error")
        End Try
        ' These lines run after both success and failure, so the buttons, message and cursor are
        ' always restored.
        btnMerge.Enabled = True
        btnExit.Enabled = True
        lblMsg.Visible = False
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
End Class
