' A Windows form that lists payment type records in a grid and lets the user add, edit, delete and
' reload them. OpenDatabases reads the whole PAYTYPE table into a DataSet and binds it to the
' grid. It runs on load, on Browse, after an add or edit dialog returns OK, and after a delete.
' Add and edit open EditPayType as a modal dialog with the buttons disabled through BtnSet, then
' move the grid to the code in SysVar.iRetVal with HighlightRec. Double-click editing depends on
' the lDClick flag, which MouseUp sets.
Imports VistaDB
Imports VistaDB.DDA
Imports VistaDB.Provider

Public Class FrmPayType
    'Booleans
    Private lDClick As Boolean
    '
#Region "Open Databases"
    ''' <summary>
    ''' Each call makes a new connection, adapter and DataSet, so a reload replaces the grid binding
    ''' instead of adding to it. The connection is closed once the fill is done, and the grid then
    ''' works from the in-memory copy.
    ''' </summary>
    Private Sub OpenDatabases()
        Dim lTryAgain As Boolean = True
        Dim conPayType As VistaDBConnection = Nothing
        Dim dtsAP As DataSet = New DataSet
        Dim sdaAP As VistaDBDataAdapter

        ' Retry until the table is read and bound or the user cancels. Any error shows its message
        ' and lets the user start the whole open again or go on without a bound grid.
        Do While lTryAgain
            Try
                conPayType = New VistaDBConnection
                conPayType.ConnectionString = DBFOpen.ConStr("R")
                conPayType.Open()
                '
                'Fill DataSet with Records
                sdaAP = New VistaDBDataAdapter
                ' Rows come back sorted by code. HighlightRec scans every row, so it does not rely
                ' on this order.
                sdaAP.SelectCommand = New VistaDBCommand("SELECT * FROM PAYTYPE ORDER BY PAYTYPE", conPayType)
                sdaAP.Fill(dtsAP, "PAYTYPE")
                '
                'Bind Fields to Grid
                DbGPType.SetDataBinding(dtsAP, "PAYTYPE", True)
                '
                lTryAgain = False
                ' The adapter and connection are released here only after binding has succeeded.
                ' On an error the Catch block closes the connection instead.
                sdaAP.Dispose()
                conPayType.Close()
                conPayType = Nothing
            Catch mye As Exception
                If conPayType IsNot Nothing Then
                    conPayType.Close()
                    conPayType.Dispose()
                    conPayType = Nothing
                End If
                ' Any answer other than Retry ends the loop and leaves the grid with whatever
                ' binding it had before.
                If MsgBox(mye.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Payment Type Database Connection - SQL Error") <> MsgBoxResult.Retry Then
                    lTryAgain = False
                End If
            End Try
        Loop
        lTryAgain = False

    End Sub
#End Region
#Region "Button Set"
    ''' <summary>
    ''' Every handler that passes False here calls it again with True on each of its exit paths.
    ''' Until then the five buttons cannot be used.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        '
        'Initial Function
        btnAdd.Enabled = lSet
        btnDel.Enabled = lSet
        btnBrowse.Enabled = lSet
        btnEdit.Enabled = lSet
        BtnExit.Enabled = lSet
        '
    End Sub
#End Region
#Region "Form Closing"
    Private Sub FrmPayType_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        lDClick = False

        GC.Collect()

    End Sub
#End Region
#Region "Form Key Down"
    Private Sub FrmPayType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' The grid is left out so that Enter inside it reaches DbGPType_KeyDown, which opens the
        ' edit dialog.
        If e.KeyCode = Keys.Enter AndAlso Not DbGPType.ContainsFocus Then
            e.Handled = True
            ' KeyPreview is on, so Enter anywhere on the form but the grid is turned into Tab and
            ' moves focus to the next control.
            SendKeys.Send("{Tab}")
        End If

    End Sub
#End Region
#Region "Form Load"
    Private Sub FrmPayType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(btnAdd, "Add New Payment Type Record")
        ToolTip.SetToolTip(btnDel, "Delete Payment Type Record Highlighted")
        ToolTip.SetToolTip(btnEdit, "Edit Payment type description on Record Highlighted")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Payment Type Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Payment Type Records")

        ' The double-click flag starts cleared, so an edit needs a MouseUp in the data area first.
        lDClick = False

        'Open Data Tables
        OpenDatabases()

        DbGPType.FilterBar = True

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub
#End Region
#Region "Add PayType Record"
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Returns at once unless SysFunc.ScrAccess(5, "W") returns True. The delete button checks
        ' 1 instead of 5.
        If Not SysFunc.ScrAccess(5, "W") Then Exit Sub

        Dim EditForm As EditPayType

        ' Add passes a single-space code and True. Edit passes an existing padded code and False.
        EditForm = New EditPayType(" ", True)

        BtnSet(False)

        ' The grid is reloaded and repositioned only on OK. On any other result it stays as it
        ' was.
        If EditForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            OpenDatabases()
            HighlightRec(SysVar.iRetVal.ToString)
        End If

        EditForm.Dispose()

        BtnSet(True)

    End Sub
#End Region
#Region "Browse For PayType Records"
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        OpenDatabases()

    End Sub
#End Region
#Region "Delete PayType Record"
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim cCode As String
        Dim lRefresh As Boolean = False

        ' A negative Bookmark means there is no current row, so the handler leaves before any
        ' prompt.
        If DbGPType.Bookmark < 0 Then Exit Sub
        If Not SysFunc.ScrAccess(1, "W") Then Exit Sub

        BtnSet(False)
        '
        If MsgBox("Delete Payment Type Record Selected?", MsgBoxStyle.YesNo, "Delete Payment Type Record") <> MsgBoxResult.Yes Then
            GoTo Returned
        End If
        '
        cCode = DbGPType(DbGPType.Bookmark, 0).ToString.Trim.ToUpper
        '
        'Pad Code to 20 characters
        If cCode.ToString.Length < 20 Then cCode = SysFunc.FillInSpace(cCode.ToString, 20)
        '
        'Check Payment Type Not in Receipts
        If SysVar.TReceiptsTable.Find("PAYTYPE:" & SysFunc.PrepareStr(cCode.ToString), "RECEIPTS_PAYTYPE", False, False) = True Then
            ' This exit and the one below restore the buttons directly and skip Returned, so the
            ' grid is not reloaded.
            MsgBox("Payment Type Record Linked to Receipts Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Payment Type Record")
            BtnSet(True)
            Exit Sub
        End If


        'Check Payment Type Not in PayCash Payments
        If SysVar.TPayCashTable.Find("PAYTYPE:" & SysFunc.PrepareStr(cCode.ToString), "PAYCASH_PAYTYPE", False, False) = True Then
            MsgBox("Payment Type Record Linked to Payables Payment Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Payment Type Record")
            BtnSet(True)
            Exit Sub
        End If

        '
        'Find Payment Type Record and Delete
        If SysVar.TPayTypeTable.Find("PAYTYPE:" & SysFunc.PrepareStr(cCode.ToString), "PAYTYPE_PAYTYPE", False, False) = True Then
            ' Delete and Post run only when the lock is obtained. The row is then unlocked by the
            ' current row's RowId.
            If DBFOpen.LockRecord(SysVar.TPayTypeTable, "Payment Type Table") Then
                SysVar.TPayTypeTable.Delete()
                SysVar.TPayTypeTable.Post()
                SysVar.TPayTypeTable.Unlock(SysVar.TPayTypeTable.CurrentRow.RowId)
                ' This flag makes Returned reload the grid, so the deleted row disappears from the
                ' display.
                lRefresh = True
                MsgBox("Payment Type Record Deleted!", MsgBoxStyle.Critical, "Delete Payment Type Record")
            Else
                MsgBox("Payment Type Record Locked by Another User. Cannot Delete!", MsgBoxStyle.Critical, "Delete Payment Type Record")
                GoTo Returned
            End If
        End If
        '
Returned:
        '
        cCode = Nothing
        '
        BtnSet(True)
        If lRefresh Then OpenDatabases()
        lRefresh = False

    End Sub
#End Region
#Region "Form Exit"
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click

        Me.Close()

    End Sub
#End Region
#Region "Function For Position After Save - PayType Code"
    Private Sub HighlightRec(ByVal cCode As String)
        ' The search wraps around the grid starting after the current row and compares column 0
        ' exactly, with no trimming or case folding. With 5 rows and current row 3 it checks rows
        ' 4, 0, 1 and 2. If none match, the loop stops back at row 3 and the selection stays put.
        Dim iRows As Integer = DbGPType.Splits(0).Rows.Count
        Dim iNewRow As Integer = DbGPType.Row
        Dim iFirstRow As Integer = iNewRow
        '
        iNewRow = (iNewRow + 1) Mod iRows
        Do While iNewRow <> iFirstRow
            If DbGPType(iNewRow, 0).ToString = cCode.ToString Then
                Exit Do
            End If
            iNewRow = (iNewRow + 1) Mod iRows
        Loop
        'Set Row in Grid
        DbGPType.Row = iNewRow
        '
        iRows = Nothing : iNewRow = Nothing : iFirstRow = Nothing
        '
    End Sub
#End Region
#Region "Edit PayType Record"
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If Not SysFunc.ScrAccess(5, "W") Then Exit Sub
        If DbGPType.Bookmark < 0 Then Exit Sub
        '
        Dim EditForm As EditPayType
        ' The code gets the same trim, upper-case and 20-character padding as in delete before it
        ' is passed to the dialog.
        Dim cCode As String = ""
        '
        cCode = DbGPType(DbGPType.Bookmark, 0).ToString.Trim.ToUpper
        '
        'Check Payment Type Length is correct
        If cCode.ToString.Length < 20 Then cCode = SysFunc.FillInSpace(cCode.ToString, 20)
        '
        EditForm = New EditPayType(cCode.ToString, False)
        '
        BtnSet(False)
        '
        If EditForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' The grid is refreshed so that the edited record is shown before HighlightRec moves
            ' to it.
            OpenDatabases()
            HighlightRec(SysVar.iRetVal.ToString)
        End If
        '
        EditForm.Dispose()
        '
        BtnSet(True)
        '
        cCode = Nothing
        '
    End Sub
#End Region
#Region "DbGPType Double Click"
    Private Sub DbGPType_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGPType.DoubleClick

        ' The edit dialog opens only if the MouseUp before this double-click landed in the data
        ' area. Clearing the flag afterwards means each double-click needs a fresh MouseUp.
        If lDClick Then
            btnEdit_Click(sender, e)
        End If
        '
        lDClick = False

    End Sub
#End Region
#Region "DbGPType KeyDown"
    Private Sub DbGPType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGPType.KeyDown

        ' Enter in the grid edits the current row. Marking it handled stops further handling of
        ' the key.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnEdit_Click(sender, e)
        End If

    End Sub
#End Region
#Region "DbGPType Mouse Up"
    Private Sub DbGPType_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGPType.MouseUp

        ' A hit test on the release point. A release on any other part of the grid clears the
        ' flag, so a double-click there does nothing.
        If DbGPType.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If

    End Sub
#End Region

End Class
