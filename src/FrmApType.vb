' Lists the payable type table in a grid and lets the user add, edit, delete or reload its
' records. OpenDatabases reads every row ordered by APCODE into a fresh DataSet, binds it to the
' grid and closes the connection, so the grid holds a disconnected copy. Changes are made through
' the EditApCode dialog or the table objects, so each successful add, edit or delete calls
' OpenDatabases again. Add and edit then move the grid to the code left in iRetVal through
' HighlightRec. BtnSet disables the buttons while a dialog or delete prompt is open, and lDClick
' ties grid double-clicks to the data area.
Imports C1.Win.C1TrueDBGrid
Imports VistaDB.Provider

Partial Public Class FrmApType
    ''' <summary>
    ''' Set by a mouse-up over grid data and cleared once a double-click has been handled, so
    ''' double-clicks elsewhere on the grid do not open the editor.
    ''' </summary>
    Private lDClick As Boolean

    ''' <summary>
    ''' Each call builds a new connection, adapter and DataSet, so the grid is rebound to current
    ''' rows rather than merged with the old ones.
    ''' </summary>
    Private Sub OpenDatabases()
        Dim lPass As Boolean = True
        Dim ApCon As VistaDBConnection = Nothing
        Dim APDA As VistaDBDataAdapter = Nothing
        Dim Ap As New DataSet()
        ' Retries until the fill and bind succeed or the user cancels: after any error the message
        ' is shown and Retry repeats the whole open.
        While lPass
            Try                ' Open Payable Type Table
                ApCon = New VistaDBConnection
                ApCon.ConnectionString = DBFOpen.ConStr("R")
                ApCon.Open()
                Dim APSQLCmd As New VistaDBCommand("SELECT * FROM APTYPE ORDER BY APCODE", ApCon)
                APDA = New VistaDBDataAdapter With {
                    .SelectCommand = APSQLCmd}
                APDA.Fill(Ap, "APTYPE")
                ' Binding happens before the adapter and connection are released; the DataSet
                ' stays bound after the connection closes.
                DbGPType.SetDataBinding(Ap, "APTYPE", True)
                lPass = False
                APDA.Dispose()
                ApCon.Close()
                ApCon = Nothing
            Catch Ex As Exception
                ' Both objects are disposed and reset on failure, so a retry starts from new
                ' instances.
                If APDA IsNot Nothing Then APDA.Dispose()
                APDA = Nothing
                If ApCon IsNot Nothing Then ApCon.Dispose()
                ApCon = Nothing
                Dim ErrorMessage As String = Ex.Message
                If MsgBox(ErrorMessage, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Payables Type Database Connection - SQL Error") = MsgBoxResult.Cancel Then lPass = False
            End Try
        End While
        lPass = False
    End Sub

    ''' <summary>
    ''' Disables or enables the five action buttons together, so a second action cannot start while
    ''' a dialog or prompt is open.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        btnAdd.Enabled = lSet
        btnDel.Enabled = lSet
        btnBrowse.Enabled = lSet
        btnEdit.Enabled = lSet
        BtnExit.Enabled = lSet
    End Sub

    Private Sub FrmApType_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        lDClick = False
        System.GC.Collect()
    End Sub

    Private Sub FrmApType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnAdd, "Add New Payable Type Record")
        ToolTip.SetToolTip(btnDel, "Delete Payable Type Record Highlighted")
        ToolTip.SetToolTip(btnEdit, "Edit Payable type description on Record Highlighted")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Payable Type Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Payable Type Records")
        lDClick = False
        ' The filter bar is turned on only after the first bind has loaded the grid.
        OpenDatabases()
        DbGPType.FilterBar = True
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Enter is swallowed and replaced by a Tab keystroke, which moves focus to the next control.
    ''' </summary>
    Private Sub FrmApType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If ScrAccess(6, "W") = True Then
            ' A blank code with True opens the dialog for a new record. Edit passes an existing
            ' code with False.
            Dim ApCodeForm As EditApCode = New EditApCode(" ", True)
            BtnSet(False)
            If ApCodeForm.ShowDialog(Me) = DialogResult.OK Then
                OpenDatabases()
                ' Runs only after OK, once the reload has put the saved record into the grid.
                HighlightRec(iRetVal.ToString)
            End If
            ApCodeForm.Dispose()    ' memory release
            BtnSet(True)
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenDatabases()
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim lDelOK As Boolean = False
        ' A negative bookmark means no grid row is selected, so nothing happens.
        If DbGPType.Bookmark >= 0 Then
            If ScrAccess(1, "W") = True Then
                BtnSet(False)
                If MsgBox("Delete Payable Type Record Selected?", MsgBoxStyle.YesNo, "Delete Payable Type Record") = MsgBoxResult.Yes Then
                    'Find Payable code 
                    Dim APCode As String = DbGPType.Item(DbGPType.Bookmark, 0).ToString.Trim.ToUpper
                    ' Codes shorter than 20 characters go through FillInSpace with width 20 before
                    ' they are used in either lookup.
                    If APCode.ToString.Length < 20 Then
                        APCode = FillInSpace(APCode.ToString, 20)
                    End If
                    ' A type that any payable record uses is refused before the type table is
                    ' touched.
                    If TPayableTable.Find("APCODE:" & PrepareStr(APCode.ToString), "PAYABLE_APCODE", True, False) = True Then
                        MsgBox("Payable Type Record Linked to Payable Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Payable Type Record")
                        BtnSet(True)
                        Exit Sub
                    Else
                        If TAPTypeTable.Find("APCODE:" & PrepareStr(APCode.ToString), "APTYPE_APCODE", False, False) = True Then
                            ' The row is deleted only if LockRecord succeeds. After Post it is
                            ' unlocked through the row id of the current row.
                            If LockRecord(TAPTypeTable, "Payable Type Record") Then
                                TAPTypeTable.Delete()
                                TAPTypeTable.Post()
                                TAPTypeTable.Unlock(TAPTypeTable.CurrentRow.RowId)
                                lDelOK = True
                                MsgBox("Payable Type Record Deleted!", MsgBoxStyle.Critical, "Delete Payable Type Record")
                            Else
                                MsgBox("Payable Type Record Locked by Another User. Cannot Delete!", MsgBoxStyle.Critical, "Delete Payable Type Record")
                            End If
                        End If

                    End If
                    APCode = Nothing
                End If
                ' Buttons are enabled again whether the user confirmed or cancelled. The grid
                ' reloads only after an actual delete.
                BtnSet(True)
                If lDelOK = True Then
                    OpenDatabases()
                End If
            End If
        End If
        lDelOK = False
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' Needs a selected row and passing ScrAccess(6, "W"). The grid's first column is trimmed,
        ' upper-cased and padded as in delete.
        If DbGPType.Bookmark >= 0 AndAlso ScrAccess(6, "W") = True Then
            Dim APCode As String = ""
            APCode = DbGPType.Item(DbGPType.Bookmark, 0).ToString.Trim.ToUpper
            If APCode.ToString.Length < 20 Then
                APCode = FillInSpace(APCode.ToString, 20)
            End If
            Dim ApCodeForm As EditApCode = New EditApCode(APCode.ToString, False)
            BtnSet(False)
            If ApCodeForm.ShowDialog(Me) = DialogResult.OK Then
                OpenDatabases()
                HighlightRec(iRetVal.ToString)
            End If
            ApCodeForm.Dispose()    ' memory release
            APCode = Nothing
            BtnSet(True)
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub DbGPType_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGPType.DoubleClick
        ' Opens the editor only when the preceding mouse-up landed on grid data. The flag is then
        ' cleared, so the next double-click needs a new data-area mouse-up.
        If lDClick = True Then
            btnEdit_Click(sender, e)
        End If
        lDClick = False
    End Sub

    Private Sub DbGPType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGPType.KeyDown
        ' Enter in the grid opens the selected record for editing, just as a double-click does.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub DbGPType_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGPType.MouseUp
        If DbGPType.PointAt(e.X, e.Y) = PointAtEnum.AtDataArea Then
            lDClick = True
            Exit Sub
        End If
        lDClick = False
    End Sub


    ''' <summary>
    ''' Searches forward in a circle from the row after the current one and compares trimmed
    ''' first-column values. With 5 rows and the current row at 3, it checks rows 4, 0, 1 and 2,
    ''' then stops back at 3.
    ''' </summary>
    Private Sub HighlightRec(ByVal cCode As String)
        Dim iRows As Integer = DbGPType.Splits(0).Rows.Count
        Dim iCurRow As Integer = DbGPType.Row
        Dim iNextRow As Integer = (iCurRow + 1) Mod iRows
        While iNextRow <> iCurRow
            If DbGPType.Item(iNextRow, 0).ToString.Trim = cCode.ToString.Trim Then
                Exit While
            End If
            iNextRow = (iNextRow + 1) Mod iRows
        End While
        ' With no match the loop ends back on the starting row, so the selection does not move.
        DbGPType.Row = iNextRow
        iCurRow = Nothing
        iNextRow = Nothing
        iRows = Nothing
    End Sub
End Class
