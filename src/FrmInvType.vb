''' <summary>
''' Lists the INVTYPE table in the DbGInvType grid and lets the user add, edit, browse and delete
''' its records. OpenDatabases reads the whole table again and rebinds the grid. It runs on load, on
''' Browse, after an edit dialog closes with OK, and after a successful delete. Add and edit open
''' EditInvType modally, and HighlightRec then moves to the row matching SysVar.iRetVal. Delete
''' works on the SysVar tables directly and refuses codes still used by invoice details, while
''' BtnSet keeps the buttons disabled during each dialog.
''' </summary>
Public Class FrmInvType

    ''' <summary>
    ''' Set by DbGInvType_MouseUp when the last release was over the data area;
    ''' DbGInvType_DoubleClick edits only while it is True and then clears it.
    ''' </summary>
    Private lDClick As Boolean

#Region " Routines "
    '/// Open All Database Files
    Private Sub OpenDatabases()

        ' Each call fills a DataSet from the table and rebinds the grid, so the grid shows the
        ' rows as stored at that moment.
        Dim lRetry As Boolean = True
        ' Declared outside the Try so Finally can dispose it when Open or Fill throws; on success
        ' it is already closed and set to Nothing, so Finally skips it.
        Dim conInvType As VistaDB.Provider.VistaDBConnection = Nothing
        Dim tempds As New DataSet

        ' The loop ends after the fill and binding succeed or the user cancels. Each failure shows
        ' the error and asks whether to try again.
        Do While lRetry = True
            Try
                conInvType = New VistaDB.Provider.VistaDBConnection
                conInvType.ConnectionString = DBFOpen.ConStr("R")
                conInvType.Open()

                Dim TmpAd As New VistaDB.Provider.VistaDBDataAdapter
                Dim TmpCom As New VistaDB.Provider.VistaDBCommand
                TmpAd.SelectCommand = TmpCom
                TmpCom.Connection = conInvType
                TmpCom.CommandText = "SELECT * FROM INVTYPE ORDER BY INVTYPE"
                TmpAd.Fill(tempds, "INVTYPE")

                DbGInvType.SetDataBinding(tempds, "INVTYPE", True)
                ' Cleared only after binding succeeds, so any exception before this point leads to
                ' the Retry/Cancel prompt instead of leaving the loop.
                lRetry = False
                TmpAd.Dispose()
                conInvType.Close()
                conInvType = Nothing

            Catch Ex As Exception
                ' Cancel ends the loop without binding; Retry repeats the whole open, fill and
                ' bind sequence.
                If MsgBox(Ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Invoice Detail Type Database Connection - SQL Error") = MsgBoxResult.Cancel Then
                    lRetry = False
                End If
            Finally
                If conInvType IsNot Nothing Then
                    conInvType.Dispose()
                    conInvType = Nothing
                End If
            End Try
        Loop
        lRetry = False

    End Sub


    ''' <summary>
    ''' Switches all five command buttons together; callers pass False before a modal dialog or
    ''' delete prompt and True afterwards, so the buttons cannot be pressed meanwhile.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        Me.btnAdd.Enabled = lSet
        Me.btnDel.Enabled = lSet
        Me.btnBrowse.Enabled = lSet
        Me.btnEdit.Enabled = lSet
        Me.BtnExit.Enabled = lSet
    End Sub

#End Region

#Region " Form Events "
    Private Sub FrmInvType_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        lDClick = False

        '/// Collect All The Garbage
        GC.Collect()
    End Sub


    Private Sub FrmInvType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter AndAlso Not DbGInvType.ContainsFocus Then
            e.Handled = True
            ' KeyPreview is on, so outside the grid Enter moves focus to the next control as Tab would.
            SendKeys.Send("{Tab}")
        End If
    End Sub


    Private Sub FrmInvType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnAdd, "Add New Invoice Detail Type Record")
        ToolTip.SetToolTip(btnDel, "Delete Invoice Detail Type Record Highlighted")
        ToolTip.SetToolTip(btnEdit, "Edit Invoice Detail Type description on Record Highlighted")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Invoice Detail Type Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Invoice Detail Type Records")

        lDClick = False

        '/// Open All Database Files ///
        OpenDatabases()

        '//// Filter Bar
        DbGInvType.FilterBar = True

        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Returns silently when SysFunc.ScrAccess returns False for these arguments; no message is
        ' shown here.
        If SysFunc.ScrAccess(5, "W") = False Then
            Exit Sub
        End If

        '/// Show the edit form
        Dim EditItem As New EditInvType(" ", True)
        ' Buttons stay disabled until the dialog has closed and any reload has finished.
        Call BtnSet(False)

        '/// Refresh the list after the data has changed
        If EditItem.ShowDialog(Me) = DialogResult.OK Then
            ' The table is reloaded before HighlightRec, so a newly added row is already in the
            ' grid when it is searched for.
            Call OpenDatabases()
            Call HighlightRec(SysVar.iRetVal.ToString)
        Else
            '/// No records added do nothing
        End If

        EditItem.Dispose()
        Call BtnSet(True)
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        '/// Open All Database Files ///
        OpenDatabases()
    End Sub

    Private Sub btnDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim lDelPress As Boolean = False

        ' A Bookmark below zero means there is no current row; both checks run before any prompt,
        ' lookup or lock.
        If DbGInvType.Bookmark < 0 OrElse SysFunc.ScrAccess(1, "W") = False Then
            Exit Sub
        End If

        Call BtnSet(False)
        If MsgBox("Delete Invoice Detail Type Record Selected?", MsgBoxStyle.YesNo, "Delete Invoice Detail Type Record") = MsgBoxResult.Yes Then

            ' ' Search thru Invoice Detail Type Table
            Dim DelCode As String = DbGInvType(DbGInvType.Bookmark, 0).ToString.Trim.ToUpper
            ' Codes shorter than 20 characters are padded to 20 with FillInSpace before building
            ' the Find keys; the edit path pads the same way.
            If DelCode.ToString.Length < 20 Then
                DelCode = SysFunc.FillInSpace(DelCode.ToString, 20)
            End If

            ' ' Check if Invoice Detail Type is linked to Detail Table
            If SysVar.TInvDetTable.Find("DETTYPE:" & SysFunc.PrepareStr(DelCode.ToString), "INVDET_DETTYPE", True, False) = True Then
                ' This path exits before the common BtnSet(True) below, so it re-enables the
                ' buttons itself.
                MsgBox("Detail Type Record Linked to Invoice Detail Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Invoice Detail Type Record")
                Call BtnSet(True)
                Exit Sub
            Else
                ' When the code is not found in INVTYPE_INVTYPE, nothing is deleted and no message
                ' is shown.
                If SysVar.TInvTypeTable.Find("INVTYPE:" & SysFunc.PrepareStr(DelCode.ToString), "INVTYPE_INVTYPE", False, False) = True Then
                    ' The lock must succeed before Delete; Post commits the deletion, and Unlock
                    ' releases the lock by the current row's RowId.
                    If (LockRecord(SysVar.TInvTypeTable, "Invoice Detail Type Table") = True) Then
                        '' Delete Invoice Detail Type Record
                        SysVar.TInvTypeTable.Delete()
                        SysVar.TInvTypeTable.Post()
                        SysVar.TInvTypeTable.Unlock(SysVar.TInvTypeTable.CurrentRow.RowId)
                        ' Only a completed deletion sets this flag, and the flag is what triggers
                        ' the reload below.
                        lDelPress = True

                        MsgBox("Invoice Detail Type Record Deleted!", MsgBoxStyle.Critical, "Delete Invoice Detail Type Record")
                    Else
                        MsgBox("Invoice Detail Type Record Locked by Another User. Cannot Delete!", MsgBoxStyle.Critical, "Delete Invoice Detail Type Record")
                    End If
                End If
            End If
            DelCode = Nothing
        Else
            ' ' Do Nothing
        End If

        Call BtnSet(True)

        '/// Reload databases
        If lDelPress = True Then
            OpenDatabases()
        End If
        lDelPress = False
    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        '/// Access Checking
        If Not SysFunc.ScrAccess(5, "W") Then Exit Sub
        ' Access is checked before the current row, and a missing row exits without any message.
        If DbGInvType.Bookmark < 0 Then Exit Sub

        Dim cCode As String = ""
        cCode = DbGInvType.Item(DbGInvType.Bookmark, 0).ToString.Trim.ToUpper
        If cCode.ToString.Length < 20 Then cCode = SysFunc.FillInSpace(cCode.ToString, 20)


        ' Passes the padded code with False, where btnAdd_Click passes a single space with True.
        Dim EditItem As New EditInvType(cCode.ToString, False)
        Call BtnSet(False)
        '/// Refresh the list after the data has changed
        If EditItem.ShowDialog(Me) = DialogResult.OK Then
            Call OpenDatabases()
            ' After the reload, the grid moves to the row whose first column equals SysVar.iRetVal
            ' as text.
            Call HighlightRec(SysVar.iRetVal.ToString)
        Else
            '/// No records added do nothing
        End If

        EditItem.Dispose()
        Call BtnSet(True)

        cCode = Nothing
    End Sub
    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub DbGInvType_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGInvType.DoubleClick
        ' Double-clicks on headers, the filter bar or empty space do nothing, because the
        ' preceding MouseUp left lDClick False.
        If (lDClick) Then btnEdit_Click(sender, e)
        lDClick = False
    End Sub

    Private Sub DbGInvType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGInvType.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter inside the grid opens the edit dialog for the current row; the form-level
            ' KeyDown leaves Enter alone while the grid has focus.
            Call btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub DbGInvType_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGInvType.MouseUp
        '/// Make sure where it was clicked is the row it is at
        If DbGInvType.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Searches the grid circularly, starting at the row after the current one. It stops on the
    ''' first row whose first column equals cCode, or when it wraps back to the start row, which is
    ''' never compared itself. The grid must hold at least one row, since positions are taken modulo
    ''' the row count.
    ''' </summary>
    Private Sub HighlightRec(ByVal cCode As String)
        Dim AllRecords As Integer = DbGInvType.Splits(0).Rows.Count
        Dim Start As Integer = DbGInvType.Row
        Dim Temp As Integer = (Start + 1) Mod AllRecords
        ' Example: with 5 rows and current row 3, it visits rows 4, 0, 1 and 2; with no match it
        ' ends at 3. With a single row, Temp starts equal to Start and the loop never runs.
        Do While Temp <> Start
            If DbGInvType(Temp, 0).ToString = cCode.ToString Then
                Exit Do
            Else
                Temp = (Temp + 1) Mod AllRecords
            End If
        Loop
        ' Temp holds the matching row, or Start when no other row matched, which leaves the
        ' selection unchanged.
        DbGInvType.Row = Temp
        '/// Clean up
        AllRecords = 0
        Start = 0
        Temp = 0
    End Sub
End Class
