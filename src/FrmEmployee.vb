' Employee maintenance form that lists employee records in a grid, searches them by code or
' last-name prefix, and starts add, edit and delete actions. Every search, browse and post-edit
' refresh goes through OpenDatabases, which opens a VistaDB connection, fills a fresh DataSet and
' rebinds the grid. Add and edit show EmpEdit modally with the action buttons disabled, then
' reload and move the grid to the row whose code equals iRetVal. Delete checks customer and
' invoice links before locking and removing the employee row. Two form-level flags carry state
' between handlers: one records layout changes for saving on close, the other records whether a
' double-click landed on the data area.
Imports VistaDB.Provider

Public Class FrmEmployee

    ''' <summary>
    ''' Rebinds the grid to EMPLOYEE rows. A cSearch that is blank after trimming lists every
    ''' employee by LASTNAME whatever cWhich holds, while "CODE" or "NAME" with a non-blank value
    ''' gives a prefix match on EMPCODE or on upper-cased LASTNAME.
    ''' </summary>
    Private Sub OpenDatabases(ByVal cSearch As String, ByVal cWhich As String)
        Dim lOkay As Boolean = True
        Dim cCode As String                 'Search Code for Selection
        Dim cFldList As String
        Dim dbTable As New DataSet()        'Table Containing Employee Information

        cFldList = "EMPCODE, LASTNAME, FIRSTNAME, ADDR1, CITY, PHONE, CELLNO, EMAIL"

        ' Upper-casing matters for the NAME search, which compares against Upper(LASTNAME): "smi"
        ' becomes "SMI%" and matches "Smith". EMPCODE is compared as stored, so code matches are
        ' upper case only.
        cCode = cSearch.ToString.Trim.ToUpper

        ' The whole connect-and-fill repeats after each error message when Retry is chosen, and
        ' stops once the grid has been bound or Cancel is chosen.
        While lOkay
            Dim Connection As VistaDBConnection = Nothing
            Dim VistaDs As VistaDBDataAdapter = Nothing
            Try
                'Create the Connection Object
                Connection = New VistaDBConnection()
                Connection.ConnectionString = DBFOpen.ConStr("R")
                Connection.Open()

                'Create the Adapter Object
                VistaDs = New VistaDBDataAdapter()
                'Create the Select command object
                If cCode.ToString.Trim.Length > 0 Then
                    ' The trailing % makes the value a prefix pattern, so "A1" finds A1, A10 and
                    ' A123. The value goes in as a parameter, not as part of the SQL text.
                    cCode = cCode.ToString.Trim & "%"
                    If cWhich = "CODE" Then     'Employee Code
                        VistaDs.SelectCommand = New VistaDBCommand("SELECT " & cFldList.ToString & " FROM EMPLOYEE Where EMPCODE Like @cCode ORDER BY EMPCODE", Connection)
                        VistaDs.SelectCommand.Parameters.AddWithValue("@cCode", cCode.ToString)
                    End If
                    If cWhich = "NAME" Then     'Employee Name
                        VistaDs.SelectCommand = New VistaDBCommand("SELECT " & cFldList.ToString & " FROM EMPLOYEE Where Upper(LASTNAME) Like @cCode ORDER BY LASTNAME", Connection)
                        VistaDs.SelectCommand.Parameters.AddWithValue("@cCode", cCode.ToString)
                    End If
                Else
                    'Invalid Selection or Blank - Show All
                    VistaDs.SelectCommand = New VistaDBCommand("SELECT " & cFldList.ToString & " FROM EMPLOYEE ORDER BY LASTNAME", Connection)
                End If

                'Fill the Data Set with records based on what was found on search
                '   use the Fill method of the data adapter to fill the DataSet
                VistaDs.Fill(dbTable, "EMPLOYEE")
                DbGEmp.SetDataBinding(dbTable, "EMPLOYEE", True)

                ' Clearing the flag here is the only way a successful pass leaves the retry loop.
                lOkay = False

                'ALWAYS Close the Connection Object
                VistaDs.Dispose()
                Connection.Close()
                Connection = Nothing
                VistaDs = Nothing
            Catch oExcept As Exception
                ' Disposing both objects before asking means a Retry starts again with a new
                ' connection. Cancel leaves the grid bound to whatever it showed before this call.
                If VistaDs IsNot Nothing Then VistaDs.Dispose()
                If Connection IsNot Nothing Then Connection.Dispose()
                If MsgBox(oExcept.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Employee Database Connection - SQL Error") = MsgBoxResult.Cancel Then lOkay = False
            End Try
        End While
        cCode = Nothing
        cFldList = Nothing
        lOkay = False
    End Sub

    ''' <summary>
    ''' Switches all five action buttons together, so nothing else can start while a dialog or
    ''' confirmation is open.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        btnEdit.Enabled = lSet
        btnAdd.Enabled = lSet
        btnDel.Enabled = lSet
        btnBrowse.Enabled = lSet
        BtnExit.Enabled = lSet
    End Sub

    ''' <summary>
    ''' Set by MouseUp only when the button is released over grid data. DoubleClick reads it and
    ''' then clears it, so double-clicks on headers or the filter bar do not open the editor.
    ''' </summary>
    Dim lDClick As Boolean
    ''' <summary>
    ''' Set when a grid column is moved or resized, and read on closing to decide whether to offer
    ''' saving the layout.
    ''' </summary>
    Dim lColChg As Boolean

    Private Sub FrmEmployee_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If lColChg = True Then
            If MsgBox("Grid Layout changed. Save Changes?", MsgBoxStyle.YesNo, "Save Changes To Grid Layout") = MsgBoxResult.Yes Then
                ' Saves to the same EMPLOYEE.TXT path that Load reads, so the layout is restored
                ' the next time the form opens.
                DbGEmp.SaveLayout(ReturnUserDataPath.ToString & "EMPLOYEE.TXT")
                SaveGridLayOut("EMPLOYEE")
            End If
        End If
        lColChg = False
        lDClick = False
        GC.Collect()
    End Sub

    Private Sub FrmEmployee_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Auto Provide a"Hint" on Tooltips
        ToolTip.SetToolTip(txtSchName, "Enter Employee Last Name you are looking for")
        ToolTip.SetToolTip(txtSchCode, "Enter Employee ID you are looking for")
        ToolTip.SetToolTip(btnAdd, "Add New Employee Record")
        ToolTip.SetToolTip(btnEdit, "Edit Employee Record Selected")
        ToolTip.SetToolTip(btnDel, "Delete Employee Record Highlighted")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Employee Maintenance Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Employee Records")

        lDClick = False
        txtSchCode.Clear()
        txtSchName.Clear()
        ' Typed employee codes become upper case, which matches the case-sensitive EMPCODE
        ' comparison in OpenDatabases.
        txtSchCode.CharacterCasing = CharacterCasing.Upper
        lColChg = False
        'Load The Grid Layout
        If ExistGridLayout("EMPLOYEE") = True Then
            DbGEmp.LoadLayout(ReturnUserDataPath.ToString & "EMPLOYEE.TXT")
        End If
        ' " " trims to empty, so the first fill lists all employees by last name. "LASTNAME"
        ' therefore selects nothing.
        OpenDatabases(" ", "LASTNAME")
        'SHOW Filter Bar
        DbGEmp.FilterBar = True
        'Return Mouse To Normal State
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub FrmEmployee_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' An Enter key press reaching the form is swallowed and sent on as Tab. Leaving a search
        ' box this way raises its Validating handler, which runs the search.
        If e.KeyChar = CChar(ChrW(Keys.Return)) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Add and edit both require ScrAccess(5, "W"), while delete checks ScrAccess(1, "W").
        If ScrAccess(5, "W") = True Then
            ' A blank code with True opens the editor for a new record. Edit passes the selected
            ' code with False.
            Dim frmShow As New EmpEdit(" ", True)
            BtnSet(False)
            If frmShow.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                OpenDatabases(" ", "CODE")
                'Highlight Newly Added Record
                HighlightRec(iRetVal.ToString)
            End If            'Successful Add of a New Record
            BtnSet(True)
            frmShow.Dispose()
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenDatabases(" ", "CODE")
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim lChgs As Boolean = False
        ' A negative Bookmark means no current row, so an empty grid makes this a no-op.
        If DbGEmp.Bookmark >= 0 Then
            If ScrAccess(1, "W") = True Then
                BtnSet(False)
                If MsgBox("Delete Employee Record Selected?", MsgBoxStyle.YesNo, "Delete Employee Record") = MsgBoxResult.Yes Then
                    ' Column 0 is EMPCODE because it comes first in OpenDatabases' field list.
                    Dim cEmpID As String = DbGEmp(DbGEmp.Bookmark, 0).ToString.Trim.ToUpper
                    ' FillInSpace brings codes shorter than 20 characters to length 20 before the
                    ' three index lookups below.
                    If cEmpID.ToString.Length < 20 Then
                        cEmpID = FillInSpace(cEmpID.ToString, 20)
                    End If
                    ' Customer and invoice links are checked first. A hit on either ends the
                    ' delete with the buttons re-enabled and no lock taken.
                    If TCustomerTable.Find("EMPCODE:" & PrepareStr(cEmpID.ToString), "CUSTOMER_EMPID", True, False) Then
                        MsgBox("Employee Code Linked to Customer Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Employee Record")
                        BtnSet(True)
                        Exit Sub
                    End If
                    If TInvoiceTable.Find("EMPCODE:" & PrepareStr(cEmpID.ToString), "INVOICE_EMPCODE", True, False) Then
                        MsgBox("Employee Code Linked to Invoice Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Employee Record")
                        BtnSet(True)
                        Exit Sub
                    End If

                    ' The row is removed only if it is found in EMPLOYEE_EMPCODE and the lock
                    ' succeeds. Post commits the delete, then the lock is released using the
                    ' current row's RowId.
                    If TEmployeeTable.Find("EMPCODE:" & PrepareStr(cEmpID.ToString), "EMPLOYEE_EMPCODE", False, False) Then
                        If LockRecord(TEmployeeTable, "Employee Record") = True Then
                            TEmployeeTable.Delete()
                            TEmployeeTable.Post()                               'Save the Delete
                            lChgs = True
                            TEmployeeTable.Unlock(TEmployeeTable.CurrentRow.RowId)
                            MsgBox("Employee Record Deleted!", MsgBoxStyle.Critical, "Delete Employee Record")
                        Else
                            MsgBox("Employee Record Locked by Another User. CANNOT DELETE!", MsgBoxStyle.Critical, "Delete Employee Record")
                        End If
                    End If
                    cEmpID = Nothing
                End If
                ' The grid is reloaded only when a row was actually deleted. A declined or blocked
                ' delete leaves it as it was.
                If lChgs = True Then OpenDatabases(" ", "CODE")
                BtnSet(True)
            End If
        End If
        lChgs = False
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim cEmpID As String = ""
        If DbGEmp.Bookmark >= 0 Then
            cEmpID = DbGEmp(DbGEmp.Bookmark, 0).ToString
            If ScrAccess(5, "W") = True Then
                Dim frmShow As New EmpEdit(cEmpID.ToString, False)
                BtnSet(False)
                If frmShow.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    OpenDatabases(" ", "CODE")
                    'Highlight Newly Added/Edited Record
                    HighlightRec(iRetVal.ToString)
                End If            'Successful Edit of the Record
                frmShow.Dispose()
                BtnSet(True)
            End If
        End If
        cEmpID = Nothing
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub DbGEmp_ColMove(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColMoveEventArgs) Handles DbGEmp.ColMove
        lColChg = True
    End Sub

    Private Sub DbGEmp_ColResize(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColResizeEventArgs) Handles DbGEmp.ColResize
        lColChg = True
    End Sub

    Private Sub DbGEmp_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGEmp.DoubleClick
        If lDClick = True Then
            ' Reusing the edit handler applies the same row check, access check and dialog as the
            ' Edit button.
            btnEdit_Click(sender, e)
        End If
        lDClick = False
    End Sub

    Private Sub DbGEmp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGEmp.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True                    'Disable BEEP
            ' Enter in the grid opens the current row in the editor instead of moving down.
            ' Handled keeps the key from producing a beep.
            btnEdit_Click(sender, e)            'Edit Selected Record
        End If
    End Sub

    Private Sub txtSchCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchCode.Validating
        Dim cSearch As String = ""
        cSearch = txtSchCode.Text.ToString.Trim
        ' An empty code box leaves the grid as it is. A non-empty one clears the name box so that
        ' only one search criterion is shown.
        If cSearch.ToString.Length > 0 Then
            'Search just on Employee Code
            txtSchName.Clear()
            OpenDatabases(cSearch.ToString, "CODE")
        End If
        cSearch = Nothing
    End Sub

    Private Sub txtSchName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchName.Validating
        Dim cSearch As String = ""
        cSearch = txtSchName.Text.ToString.Trim
        ' Mirrors the code search: the code box is cleared and a last-name prefix search is run.
        If cSearch.ToString.Length > 0 Then
            'Search just on Employee Last Name
            txtSchCode.Clear()
            OpenDatabases(cSearch.ToString, "NAME")
        End If
        cSearch = Nothing
    End Sub
    'Highlight the Record
    Private Sub HighlightRec(ByVal cCode As String)
        ' Walks the rows circularly from the row after the current one, wrapping with Mod. With 5
        ' rows and current row 3 it checks 4, 0, 1, 2 and stops at the first whose column 0
        ' matches cCode. With no match it comes back to the current row, and the selection stays
        ' where it was.
        Dim iTotRecs As Integer = DbGEmp.Splits(0).Rows.Count
        Dim iCurRow As Integer = DbGEmp.Row
        Dim iNxtRec As Integer = ((iCurRow + 1) Mod iTotRecs)
        While Not iNxtRec = iCurRow
            If DbGEmp(iNxtRec, 0).ToString.Trim = cCode.ToString.Trim Then
                Exit While
            End If
            iNxtRec = (iNxtRec + 1) Mod iTotRecs
        End While
        DbGEmp.Row = iNxtRec
        iTotRecs = 0
        iCurRow = 0
        iNxtRec = 0
    End Sub

    Private Sub DbGEmp_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGEmp.MouseUp
        ' PointAt separates the data cells from headers, the filter bar and empty space, so only
        ' releases over data arm the double-click edit.
        If DbGEmp.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then lDClick = True Else lDClick = False
    End Sub
End Class
