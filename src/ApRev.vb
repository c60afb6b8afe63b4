' Lets the user pick a vendor, lists that vendor's payable payments in the grid, and reverses or
' inspects the highlighted payment. Leaving the vendor box runs txtSchVendor_Validating, which
' checks the code against the vendor table and, on success, calls LoadData to refill dsPayCash and
' rebind the grid. A reversal holds a lock on the payment row while it deletes each of that
' payment's detail rows, adding each row's amount back onto its payable invoice. It then deletes
' the payment itself and reloads the grid. The payment, detail, payable and vendor tables are
' shared objects held in SysVar.
Imports VistaDB
Imports VistaDB.DDA
Imports VistaDB.Diagnostic
Imports VistaDB.Engine
Imports VistaDB.Provider
Imports System.Data
Imports C1.Win.C1TrueDBGrid
Imports System.IO
Imports System.ComponentModel

Public Class ApRev

    ''' <summary>
    ''' Holds the grid's data; each LoadData replaces it with a new set. It stays Nothing until the
    ''' first successful load, so code that clears it must allow for that.
    ''' </summary>
    Dim dsPayCash As DataSet

    ''' <summary>
    ''' Clears SysVar.iStrData before opening the lookup, which is seeded with the current text.
    ''' Only an OK result copies the value the lookup left in SysVar.iStrData back into the box.
    ''' </summary>
    Private Sub LookVendor()

        SysVar.iStrData = " "
        Dim BrowVend As New LookVend(CType(txtSchVendor.Text.ToString, String))
        If (BrowVend.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            txtSchVendor.Text = SysVar.iStrData.ToString
        End If
        BrowVend.Dispose()

    End Sub

    ''' <summary>
    ''' Fills the grid with the current vendor's payments. Both the success path and the Catch set
    ''' bOpen to False, so the While body runs once.
    ''' </summary>
    Private Sub LoadData()

        Dim bOpen As Boolean = True

        ' Uses the trimmed code without the 20-character padding that the validation applies
        ' before its own Find.
        Dim SearchVOwner As String = Me.txtSchVendor.Text.ToString.Trim.ToUpper

        ' A failed open or query shows the error, closes the connection and leaves the grid
        ' as it was.
        While bOpen = True
            Dim conPayCash As VistaDBConnection = Nothing
            Try
                Dim aPayCash As VistaDBDataAdapter
                Dim strSQL As String

                conPayCash = New VistaDBConnection
                conPayCash.ConnectionString = DBFOpen.ConStr("R")
                conPayCash.Open()

                ' The vendor value goes through SysFunc.PrepareStr before being joined into the
                ' SQL. Rows come back with the highest PAYTRANS first.
                strSQL = "SELECT * FROM PAYCASH WHERE VENDOR = " & SysFunc.PrepareStr(SearchVOwner.ToString) & " ORDER BY PAYTRANS DESC"
                Dim oComPayCash As VistaDBCommand
                oComPayCash = New VistaDBCommand(strSQL, conPayCash)
                aPayCash = New VistaDBDataAdapter
                aPayCash.SelectCommand = oComPayCash
                dsPayCash = New DataSet
                aPayCash.Fill(dsPayCash, "PAYCASH")
                ' The payment number read from grid column 6 in btnReverse_Click and btnView_Click
                ' depends on the column order produced by this binding.
                Me.DbGPayCash.SetDataBinding(dsPayCash, "PAYCASH", True)
                bOpen = False
                aPayCash.Dispose()
                conPayCash.Close()
                conPayCash = Nothing
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Paybale Payments Database Connection - SQL Error")
                If conPayCash IsNot Nothing Then conPayCash.Close()
                bOpen = False
            End Try
        End While
        SearchVOwner = Nothing


    End Sub

    Private Sub ApRev_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ToolTip.SetToolTip(BtnExit, "Close and Exit Reverse Payable Payments screen")
        ToolTip.SetToolTip(btnView, "Detail List of Payable Invoices Paid by Highlighted Payment")
        ToolTip.SetToolTip(btnReverse, "Reverse Highlighted Payable Payment - This will reverse payment on all " & _
                                       "Payable Invoices Paid by this Payment")
        ToolTip.SetToolTip(txtSchVendor, "Enter Vendor Code or Press F5 or Double click to browse vendor file. Vendor Payment to Reverse")
        Me.txtSchVendor.CharacterCasing = CharacterCasing.Upper
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub ApRev_KeyPress(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        ' Turns Enter into a Tab so it moves focus to the next control; Handled stops the Enter
        ' keystroke itself from being processed further.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If

    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Runs only when a grid row is highlighted (Bookmark &gt;= 0) and the user confirms. If the
    ''' payment is not found in the table, nothing is changed and no message is shown.
    ''' </summary>
    Private Sub btnReverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReverse.Click

        Dim aResp As MsgBoxResult

        If DbGPayCash.Bookmark >= 0 Then

            aResp = MsgBox("Are you Sure you want to reverse the highlighted Payable payment?", MsgBoxStyle.YesNo, "Reverse Payable Payment For Vendor")
            If aResp = MsgBoxResult.Yes Then

                Dim SCash As Int64 = Nothing
                ' Column 6 of the highlighted row is used as the PAYTRANS key for every Find
                ' below.
                SCash = Me.DbGPayCash.Item(DbGPayCash.Bookmark, 6)

                If (SysVar.TPayCashTable.Find("PAYTRANS" & ":" & SCash, "PAYCASH_PAYTRANS", False, False)) Then
                    ' The payment row stays locked for the whole reversal and is released only at
                    ' the detail-lock failure exit or after its own deletion.
                    If (DBFOpen.LockRecord(SysVar.TPayCashTable, "Payable Payments Record") = False) Then
                        MsgBox("Payable Payments File locked by Another User. CANNOT Reverse until lock released from the other users!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Reverse Payable Payment")
                        Exit Sub
                    End If
                    ' Disabling the grid, the vendor box and both buttons keeps the selection and
                    ' the vendor from changing while rows are deleted.
                    Cursor.Current = Cursors.WaitCursor
                    Me.btnReverse.Enabled = False
                    Me.btnView.Enabled = False
                    Me.DbGPayCash.Enabled = False
                    Me.txtSchVendor.Enabled = False

                    Dim AmtPaid As Double = 0.0
                    Dim TotPd As Double
                    Dim PayId As Int64
                    Dim NotOut As Boolean = True

                    While NotOut = True
                        ' Each pass finds the first remaining detail row of this payment. Deleting
                        ' it lets the next Find reach the next row, and the loop ends when none
                        ' are left. A row that cannot be locked stops the reversal, leaving the
                        ' payment and its remaining rows in place.
                        If SysVar.TPayDetTable.Find("PAYTRANS" & ":" & SCash, "PAYDET_PAYTRANS", False, False) Then

                            If (DBFOpen.LockRecord(SysVar.TPayDetTable, "Payable Payment Detail Record")) Then
                                ' PayId and Amount must be read before Delete, because they are
                                ' needed to adjust the payable invoice afterwards.
                                PayId = DBFOpen.GetInt64Data(SysVar.TPayDetTable, "PayId")
                                AmtPaid = DBFOpen.GetDoubleData(SysVar.TPayDetTable, "Amount")
                                SysVar.TPayDetTable.Delete()
                                SysVar.TPayDetTable.Post()
                                SysVar.TPayDetTable.Unlock(SysVar.TPayDetTable.CurrentRow.RowId)
                                ' Subtracts the detail amount from the invoice's Amt_Paid. For
                                ' example, with Total 500, Amt_Paid 300 and Amount 120, TotPd is
                                ' 180, so Amt_Paid becomes 180 and OutSTand becomes 500 - 180 =
                                ' 320. Either way the invoice's Status is set to DUE.
                                If (SysVar.TPayableTable.Find("PAYID" & ":" & PayId, "PAYABLE_PAYID", False, False)) Then
                                    TotPd = DBFOpen.GetDoubleData(SysVar.TPayableTable, "Amt_Paid") - AmtPaid
                                    ' If the remainder is zero or negative, for example Amount 300
                                    ' or more against Amt_Paid 300, the invoice is reset to
                                    ' Amt_Paid 0 with OutSTand equal to Total.
                                    If (TotPd <= 0) Then
                                        TotPd = 0.0
                                        SysVar.TPayableTable.PutDouble("OutSTand", DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total"))
                                        SysVar.TPayableTable.PutString("Status", "DUE")
                                        SysVar.TPayableTable.PutDouble("Amt_Paid", 0.0)
                                    Else
                                        SysVar.TPayableTable.PutDouble("Amt_Paid", TotPd)
                                        TotPd = DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total") - TotPd
                                        SysVar.TPayableTable.PutString("Status", "DUE")
                                        SysVar.TPayableTable.PutDouble("OutSTand", TotPd)
                                    End If
                                    SysVar.TPayableTable.Post()
                                    SysVar.TPayableTable.Unlock(SysVar.TPayableTable.CurrentRow.RowId)
                                End If
                            Else
                                ' Detail rows already deleted in earlier passes, and the invoice
                                ' changes made for them, stay in effect. Only the payment lock is
                                ' released here.
                                SysVar.TPayCashTable.Unlock(SysVar.TPayCashTable.CurrentRow.RowId)
                                Cursor.Current = Cursors.Default
                                MsgBox("Payable Payment Detail Record locked by Another User. Reversal NOT completed - try again once the lock is released!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Reverse Payable Payment")
                                Me.btnReverse.Enabled = True
                                Me.btnView.Enabled = True
                                Me.DbGPayCash.Enabled = True
                                Me.txtSchVendor.Enabled = True
                                ' Reloads the grid so it shows the payment as it now stands.
                                LoadData()
                                Exit Sub
                            End If
                        Else
                            NotOut = False
                            Exit While
                        End If
                    End While
                    ' The payment table's current row is still the payment found by the earlier
                    ' Find, because the loop never moves it on this path. The payment row is
                    ' deleted only after no detail rows remain.
                    SysVar.TPayCashTable.Delete()
                    SysVar.TPayCashTable.Post()
                    SysVar.TPayCashTable.Unlock(SysVar.TPayCashTable.CurrentRow.RowId)
                    Cursor.Current = Cursors.Default
                    MsgBox("Payable Payment Reversed", MsgBoxStyle.OkOnly, "Reverse Highlighted Payable Payment")
                    Me.btnReverse.Enabled = True
                    Me.btnView.Enabled = True
                    Me.DbGPayCash.Enabled = True
                    Me.txtSchVendor.Enabled = True
                    ' Reloads so the reversed payment disappears from the grid.
                    LoadData()
                    AmtPaid = Nothing
                    TotPd = Nothing
                    PayId = Nothing
                    NotOut = Nothing
                End If
                SCash = Nothing
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the detail form modally for the highlighted payment's PAYTRANS value from column 6 and
    ''' disposes it when it closes.
    ''' </summary>
    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click

        If DbGPayCash.Bookmark >= 0 Then

            Dim SCash As Int64 = Nothing
            SCash = Me.DbGPayCash.Item(DbGPayCash.Bookmark, 6)

            Dim ApVDetailScr As New ApVDet(CType(SCash, Int64))
            ApVDetailScr.ShowDialog(Me)
            ApVDetailScr.Dispose()
            SCash = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Double-clicking the vendor box opens the same vendor lookup as F5.
    ''' </summary>
    Private Sub txtSchVendor_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSchVendor.DoubleClick
        Me.LookVendor()
    End Sub

    Private Sub txtSchVendor_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSchVendor.KeyDown
        Select Case e.KeyCode
            Case Keys.F5
                ' Marks F5 as handled so the key is not processed further after the lookup opens.
                e.Handled = True
                Me.LookVendor()
        End Select
    End Sub

    ''' <summary>
    ''' Runs when focus leaves the vendor box. A found code shows the vendor name and loads its
    ''' payments. An unknown code empties the grid and sets Cancel, which keeps focus in the box. A
    ''' blank code empties the grid and shows a message but does not cancel, so focus can still
    ''' leave.
    ''' </summary>
    Private Sub txtSchVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchVendor.Validating

        Dim QrySVendor As String = Me.txtSchVendor.Text.ToString.ToUpper.Trim

        ' Clearing the name first means a failed lookup never leaves the previous vendor's name
        ' showing.
        Me.lblVendor.ResetText()

        If (QrySVendor.ToString.Length > 0) Then
            ' Codes shorter than 20 characters are padded to 20 with SysFunc.FillInSpace before
            ' the indexed Find; codes of 20 or more are searched as typed.
            If (QrySVendor.ToString.Length < 20) Then
                QrySVendor = SysFunc.FillInSpace(QrySVendor.ToString, 20)
            End If
            If SysVar.TVendorTable.Find("VENDOR" & ":" & SysFunc.PrepareStr(QrySVendor.ToString), "VENDOR_VENDOR", False, False) Then
                Me.lblVendor.Text = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim
                LoadData()

            Else
                MsgBox("Vendor Code NOT on File.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Vendor Code Validation")
                If dsPayCash IsNot Nothing AndAlso dsPayCash.Tables.Contains("PAYCASH") Then
                    dsPayCash.Clear()
                    Me.DbGPayCash.Refresh()
                End If
                e.Cancel = True
            End If
        Else
            ' dsPayCash is Nothing until LoadData has succeeded once; the empty Catch absorbs the
            ' resulting error, so a blank entry before any load still reaches the message below.
            Try
                If dsPayCash.Tables.Contains("PAYCASH") Then
                    dsPayCash.Clear()
                    Me.DbGPayCash.Refresh()
                End If
            Catch ex As Exception

            End Try
            MsgBox("Blank Vendor Code.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Vendor Code Validation")
        End If
        QrySVendor = Nothing
    End Sub

End Class
