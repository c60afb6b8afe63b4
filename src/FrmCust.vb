' Lists customers in a grid bound to the CUSTOMER table and routes add, edit, delete, bad-debt,
' balance, envelope and print actions for the selected row. OpenDatabases rebuilds the query and
' rebinds the grid on load, on each search and after any change. Every row action reads the
' customer code from column 0 of the row at the grid's Bookmark and opens a modal dialog, with
' BtnSet disabling the commands before it and enabling them after. Two form-level flags link
' events: a mouse release over data cells allows a double-click edit, and a column move or resize
' makes closing offer to save the grid layout.
#Region "Imports Statements"
Imports System.IO
Imports VistaDB.DDA
Imports VistaDB.Provider
Imports VistaDB
Imports C1.Win.C1TrueDBGrid
#End Region

Public Class FrmCust
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' lDClick is set by DbGCust_MouseUp only when the mouse is released over data cells, and
    ''' DbGCust_DoubleClick opens the editor only when it is set, so double-clicking headers or the
    ''' filter bar does nothing; lColChg records a column move or resize so that closing can offer
    ''' to save the layout.
    ''' </summary>
    Dim lDClick, lColChg As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    'Fill Customer Grid with records found from table.
    Private Sub OpenDatabases(ByVal cSearch As String, ByVal cWhich As String)
        Dim lLoop As Boolean = True
        Dim cCriteria As String = ""
        Dim cFields As String = ""
        'Declare instance for database connectivity.
        Dim con As VistaDBConnection
        Dim da As VistaDBDataAdapter
        Dim localDS As New DataSet()
        ' CUST_ID is listed first, so grid column 0 holds the customer code that every row action
        ' reads with DbGCust(DbGCust.Bookmark, 0).
        cFields = "CUST_ID, COMPANY, ADDR1, CITY, CONTACT, PHONE, CELLNO, EMAIL, CONTPHONE"
        ' The criterion is uppercased; the NAME query compares against Upper(COMPANY) so name
        ' search ignores case, while CODE compares CUST_ID as stored against the uppercase text,
        ' which matches because txtSchCode forces uppercase entry.
        cCriteria = cSearch.ToString.Trim.ToUpper
        ' Each pass opens a fresh connection and runs the query; after an error the message is
        ' shown and the whole pass repeats, and only a successful fill and bind, or choosing Cancel
        ' on the error message, ends the loop.
        Do While lLoop = True
            Try
                con = New VistaDBConnection()
                con.ConnectionString = DBFOpen.ConStr("R")
                con.Open()

                da = New VistaDBDataAdapter()

                ' A blank or all-space criterion, such as the " " passed by Load, Browse, Add and
                ' Edit, lists every customer ordered by company whatever cWhich says; otherwise
                ' "ab" becomes "AB%", matching any code or company that starts with AB.
                If cCriteria.ToString.Trim.Length > 0 Then
                    cCriteria = cCriteria.ToString.Trim & "%"
                    If cWhich = "CODE" Then
                        da.SelectCommand = New VistaDBCommand("SELECT " & cFields.ToString & _
                                            " FROM CUSTOMER Where CUST_ID Like @Criteria ORDER BY CUST_ID", con)
                        ' The typed text is passed as a parameter, so quotes in it are matched
                        ' literally rather than changing the SQL, though % and _ still act as LIKE
                        ' wildcards.
                        da.SelectCommand.Parameters.AddWithValue("@Criteria", cCriteria.ToString)
                    End If
                    If cWhich = "NAME" Then
                        da.SelectCommand = New VistaDBCommand("SELECT " & cFields.ToString & _
                                            " FROM CUSTOMER Where Upper(COMPANY) Like @Criteria ORDER BY COMPANY", con)
                        da.SelectCommand.Parameters.AddWithValue("@Criteria", cCriteria.ToString)
                    End If
                Else
                    da.SelectCommand = New VistaDBCommand("SELECT " & cFields.ToString & _
                                         " FROM CUSTOMER ORDER BY COMPANY", con)
                End If
                ' Each call fills a new DataSet and rebinds the grid to it, replacing the previous
                ' rows and any earlier search result.
                da.Fill(localDS, "CUSTOMER")
                DbGCust.SetDataBinding(localDS, "CUSTOMER", True)
                ' The loop ends only after the fill and bind have both succeeded.
                lLoop = False
                da.Dispose()
                con.Close()
                con = Nothing
                da = Nothing

            Catch oExcept As System.Exception
                ' Retry repeats the whole pass with a new connection; Cancel ends the loop and
                ' leaves the grid bound to whatever it showed before.
                If MsgBox(oExcept.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Customer Database Connection - SQL Error") = MsgBoxResult.Cancel Then
                    lLoop = False
                End If
            Finally
                ' Finally runs on both paths; after success con is already Nothing, so this closes
                ' the connection only when an exception left it open.
                If con IsNot Nothing Then
                    con.Close()
                    con = Nothing
                End If
            End Try
        Loop
        cCriteria = Nothing
        cFields = Nothing
        lLoop = Nothing
    End Sub
    'Enable or disable the buttons, menus and toolbar
    Private Sub BtnSet(ByVal lSet As Boolean)
        ' Every command gets the same flag; each caller disables before showing a dialog or
        ' confirmation and re-enables afterwards.
        btnEdit.Enabled = lSet
        btnAdd.Enabled = lSet
        btnDel.Enabled = lSet
        btnBrowse.Enabled = lSet
        BtnExit.Enabled = lSet
        mnuCustBadDebt.Enabled = lSet
        mnuCustExit.Enabled = lSet
        mnuCustPrint.Enabled = lSet
        mnuCustOutBal.Enabled = lSet
        TBarSCust.Enabled = lSet
    End Sub

#Region "Exit Form"
    'Release resources from memory
    Private Sub FrmCust_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The layout is saved only if a column was moved or resized since Load cleared lColChg and
        ' the user answers Yes; it goes to CUSTOMER.TXT under the user data path and through
        ' SaveGridLayOut.
        If lColChg = True Then
            If MsgBox("Grid Layout changed. Save Changes?", MsgBoxStyle.YesNo, "Save Changes To Grid Layout") = MsgBoxResult.Yes Then
                DbGCust.SaveLayout(ReturnUserDataPath.ToString & "CUSTOMER.TXT")
                SaveGridLayOut("CUSTOMER")
            End If
        End If
        DbGCust.Dispose()
        lDClick = False
        lColChg = False
        GC.Collect()
    End Sub
    'Direct To Next Control when press Enter key
    Private Sub FrmCust_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' KeyPreview is on, so the form sees Enter before its controls and, outside the grid,
        ' turns it into a Tab.
        If e.KeyCode = Keys.Enter AndAlso Not DbGCust.ContainsFocus Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    'Loading Form
    Private Sub FrmCust_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtSchName, "Enter Customer Name you are looking for")
        ToolTip.SetToolTip(txtSchCode, "Enter Customer Code you are looking for")
        ToolTip.SetToolTip(btnAdd, "Add New Customer Record")
        ToolTip.SetToolTip(btnEdit, "Edit Customer Code Record Selected")
        ToolTip.SetToolTip(btnDel, "Delete Customer Code Record Highlighted")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Customer Maintenance Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Customer Records")

        ' The grid is bound before any saved layout is loaded, so the layout applies to the bound
        ' columns; lColChg is cleared after binding so that only later user changes count.
        lDClick = False
        txtSchCode.CharacterCasing = CharacterCasing.Upper
        OpenDatabases(" ", "NAME")
        lColChg = False
        If ExistGridLayout("CUSTOMER") Then
            DbGCust.LoadLayout(ReturnUserDataPath.ToString & "CUSTOMER.TXT")
        End If
        DbGCust.FilterBar = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
#End Region

#Region "Button Set"
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Adding needs ScrAccess(2, "W"); the editor starts with a blank code and the "ADD" mode.
        If ScrAccess(2, "W") = True Then
            Dim CustMdl As New CustEdit(" ", True, "ADD")
            BtnSet(False)
            If CustMdl.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' The blank criterion reloads every customer ordered by company, clearing any
                ' search, and HighlightRec then moves to the row whose code equals iRetVal.
                OpenDatabases(" ", "CODE")
                HighlightRec(iRetVal.ToString)
            End If
            BtnSet(True)
            CustMdl.Dispose()
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenDatabases(" ", "CODE")
    End Sub
    'Process Delete the record selected from grid
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        'Flag to determine to reopen the file or not after ADD/EDIT/DELETE
        Dim lAct As Boolean = False
        Dim cCode As String

        ' A negative Bookmark means no row is selected, for example in an empty grid, and the
        ' delete is skipped.
        If DbGCust.Bookmark >= 0 Then
            If ScrAccess(1, "W") = True Then
                BtnSet(False)
                If MsgBox("Delete Customer Record Selected?", MsgBoxStyle.YesNo, "Delete Customer Record") = MsgBoxResult.Yes Then
                    'Get Code from Grid
                    cCode = DbGCust(DbGCust.Bookmark, 0).ToString.Trim.ToUpper
                    ' Codes shorter than 20 characters are padded to 20 by FillInSpace before the
                    ' Find calls use them as keys.
                    If cCode.ToString.Length < 20 Then
                        cCode = FillInSpace(cCode.ToString, 20)
                    End If
                    'Check if invoice exist
                    If TInvoiceTable.Find("CUST_ID:" & PrepareStr(cCode.ToString), "INVOICE_CUSTINV", True, False) = True Then
                        MsgBox("Invoices on File for Customer Selected. Cannot Delete!", MsgBoxStyle.Critical, "Delete Customer Record")
                        BtnSet(True)
                        Exit Sub
                    End If
                    ' The row is deleted only if it is found and LockRecord succeeds; Delete is
                    ' followed by Post, and the lock is then released by the current row's RowId.
                    ' If Find fails, nothing is deleted, no message is shown and the grid is not
                    ' reloaded.
                    If TCustomerTable.Find("CUST_ID:" & PrepareStr(cCode.ToString), "CUSTOMER_CUSTID", False, False) = True Then
                        If LockRecord(TCustomerTable, "Customer Record") = True Then
                            TCustomerTable.Delete()
                            TCustomerTable.Post()
                            lAct = True
                            TCustomerTable.Unlock(TCustomerTable.CurrentRow.RowId)
                            MsgBox("Customer Record Deleted!", MsgBoxStyle.Critical, "Delete Customer Record")
                        Else
                            MsgBox("Customer Record Locked by Another User. CANNOT DELETE!", MsgBoxStyle.Critical, "Delete Customer Record")
                        End If
                    End If
                    cCode = Nothing
                End If
                ' The grid is reloaded only when a record was actually deleted.
                If lAct = True Then
                    OpenDatabases(" ", "CODE")
                End If
                BtnSet(True)
            End If
        End If
        lAct = False
    End Sub

    'Process Edit the record selected from grid
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim cCode As String = ""
        If DbGCust.Bookmark >= 0 Then
            ' The code is read before the access check; editing passes it with the "EDIT" mode and
            ' the same ScrAccess(2, "W") check as adding.
            cCode = DbGCust(DbGCust.Bookmark, 0).ToString
            If ScrAccess(2, "W") = True Then
                Dim CustMdl As New CustEdit(cCode.ToString, False, "EDIT")
                BtnSet(False)
                If CustMdl.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    OpenDatabases(" ", "CODE")
                    HighlightRec(iRetVal.ToString)
                End If
                CustMdl.Dispose()
                BtnSet(True)
            End If
        End If
        cCode = Nothing
    End Sub
    'Process Exit the screen
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
#End Region

#Region "FD.vb To DbGCust Event"
    Private Sub DbGCust_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGCust.DoubleClick
        ' The editor opens only when the latest MouseUp was over data cells; the flag is cleared
        ' after every double-click.
        If lDClick = True Then
            btnEdit_Click(sender, e)
        End If
        lDClick = False
    End Sub

    Private Sub DbGCust_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGCust.KeyDown
        ' Enter inside the grid edits the selected row, and marking it handled keeps the grid from
        ' acting on the key itself; the form's KeyDown leaves this case alone because the grid
        ' contains focus.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnEdit_Click(sender, e)
        End If
    End Sub
#End Region

#Region "MenuBar Event"
    'Process Bad Debt the record selected from grid
    Private Sub mnuCustBadDebt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCustBadDebt.Click
        Dim cCode As String = ""

        If DbGCust.Bookmark >= 0 Then
            cCode = DbGCust(DbGCust.Bookmark, 0).ToString
            ' Bad-debt entry needs the same ScrAccess(1, "W") check as delete.
            If ScrAccess(1, "W") = True Then
                Dim CustBadDebt As New CustBDebt(cCode.ToString)
                BtnSet(False)
                CustBadDebt.ShowDialog(Me)
                CustBadDebt.Dispose()
                BtnSet(True)
            End If
        End If
        cCode = Nothing
    End Sub

    Private Sub mnuCustExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCustExit.Click
        BtnExit_Click(sender, e)
    End Sub
    'Process Print the record selected from grid
    Private Sub mnuCustPrintOutStandingList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCustPrintOutStandingList.Click
        Dim cCode As String

        If DbGCust.Bookmark >= 0 Then
            cCode = DbGCust(DbGCust.Bookmark, 0).ToString
            ' Both outstanding-list prints need ScrAccess(8, "WV"); this one opens PrByCust for
            ' the selected code.
            If ScrAccess(8, "WV") = True Then
                Dim PrTotal As New PrByCust(cCode.ToString)
                BtnSet(False)
                PrTotal.ShowDialog(Me)
                PrTotal.Dispose()
                BtnSet(True)
            End If
        End If
        cCode = Nothing
    End Sub
#End Region

#Region "Search and Highlight"

    'Search Customer Code
    Private Sub txtSchCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchCode.Validating
        Dim cCode As String = ""
        cCode = txtSchCode.Text.ToString.Trim
        If cCode.ToString.Length > 0 Then
            txtSchName.Clear()
            OpenDatabases(cCode.ToString, "CODE")
        End If
        cCode = Nothing
    End Sub
    'Search Customer Name
    Private Sub txtSchName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchName.Validating
        Dim cCode As String = ""
        cCode = txtSchName.Text.ToString.Trim
        If cCode.ToString.Length > 0 Then
            txtSchCode.Clear()
            OpenDatabases(cCode.ToString, "NAME")
        End If
        cCode = Nothing
    End Sub
    'Highlight record selected
    Private Sub HighlightRec(ByVal cCode As String)
        Dim ccurrentRecord As Integer
        Dim jj As Integer
        Dim intstartingrec As Integer

        ' The search is circular: it starts one row after the current row and wraps with Mod, so
        ' with 5 rows and row 3 current it checks 4, 0, 1 and 2, then stops back at 3. If nothing
        ' matches, the selection stays on the current row; trimming lets padded codes match.
        jj = DbGCust.Splits(0).Rows.Count
        ccurrentRecord = DbGCust.Row
        intstartingrec = (ccurrentRecord + 1) Mod jj

        Do While intstartingrec <> ccurrentRecord
            If DbGCust(intstartingrec, 0).ToString.Trim = cCode.ToString.Trim Then
                Exit Do
            End If
            intstartingrec = (intstartingrec + 1) Mod jj
        Loop

        DbGCust.Row = intstartingrec
        jj = Nothing
        ccurrentRecord = Nothing
        intstartingrec = Nothing
    End Sub
#End Region

    Private Sub DbGCust_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGCust.MouseUp
        ' PointAt sorts the release point into grid areas, and only AtDataArea enables a
        ' double-click edit.
        If DbGCust.PointAt(e.X, e.Y) = PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

    Private Sub mnuCustOutBal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustOutBal.Click
        Dim cCode As String = ""

        If DbGCust.Bookmark >= 0 Then
            cCode = DbGCust(DbGCust.Bookmark, 0).ToString
            ' The wait cursor covers building the balance dialog and is reset after the dialog
            ' closes.
            Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Dim DisBal As New DispBal(cCode.ToString)
            DisBal.ShowDialog(Me)
            DisBal.Dispose()
            Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If
        cCode = Nothing
    End Sub

    Private Sub DbGCust_ColMove(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColMoveEventArgs) Handles DbGCust.ColMove
        ' Moving or resizing a column marks the layout as changed for the save prompt at closing.
        lColChg = True
    End Sub

    Private Sub DbGCust_ColResize(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColResizeEventArgs) Handles DbGCust.ColResize
        lColChg = True
    End Sub

    Private Sub TBarSCust_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TBarSCust.ItemClicked
        ' Toolbar items are matched by their trimmed, uppercased Name; an unlisted name does
        ' nothing, and each handler receives the toolbar's sender and arguments.
        Dim ButtonName As String = e.ClickedItem.Name.ToString.TrimEnd.ToUpper
        Select Case ButtonName
            Case "TBEXIT"
                BtnExit_Click(sender, e)
            Case "TBPRINT"
                mnuCustPrintOutStandingList_Click(sender, e)
            Case "TBBADDEBT"
                mnuCustBadDebt_Click(sender, e)
            Case "TBBALANCE"
                mnuCustOutBal_Click(sender, e)
            Case "TBENVELOPE"
                mnuCustEnvelope_Click(sender, e)
        End Select
    End Sub

    Private Sub mnuCustEnvelope_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustEnvelope.Click
        Dim cCode As String = ""
        If DbGCust.Bookmark >= 0 Then
            cCode = DbGCust(DbGCust.Bookmark, 0).ToString
            Dim DS As New DataSet
            ' The envelope dialog is given a new, empty DataSet, which is disposed after the
            ' dialog closes.
            Dim Envelop As New Envelope(cCode.ToString, 0, "CUSTOMER", DS, False)
            BtnSet(False)
            Envelop.ShowDialog(Me)
            Envelop.Dispose()
            DS.Dispose()
            GC.Collect()
            BtnSet(True)
        End If
        cCode = Nothing
    End Sub

    Private Sub mnuCustPrintOutStandingListByInvDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustPrintOutStandingListByInvDate.Click
        Dim cCode As String

        If DbGCust.Bookmark >= 0 Then
            cCode = DbGCust(DbGCust.Bookmark, 0).ToString
            ' Printing by invoice date opens PrCRunTot instead of PrByCust but needs the same
            ' ScrAccess(8, "WV") check.
            If ScrAccess(8, "WV") = True Then
                Dim PrTotal As New PrCRunTot(cCode.ToString)
                BtnSet(False)
                PrTotal.ShowDialog(Me)
                PrTotal.Dispose()
                BtnSet(True)
            End If
        End If
        cCode = Nothing
    End Sub

End Class
