''' <summary>
''' Runs the application's main window: on load it picks a data set, opens all tables, signs the
''' user in and checks the license, and afterwards each menu and toolbar item opens a screen or
''' report. Data-set state lives in SysVar globals (folder, file name, user, client, license), which
''' LoadDataBaseDef, GetDataPath, CheckLicense and the login dialog fill and from which the title
''' and status bar are rebuilt. After any change of data set the calls run in this order: close all
''' tables, choose the set, OpenAllDbf, LoginForm, SysFunc.LoadDefaults, CheckLicense, then the
''' optional setup pop-up. The re-index, open, create and backup handlers close every table first
''' and reopen them afterwards, ending the application if reopening fails. Most screen handlers
''' first ask SysFunc.ScrAccess for permission.
''' </summary>
Public Class FrmMain
#Region "Declare Variables"
    Private lDataPathSet As Boolean
    ''' <summary>
    ''' Set only by the Exit menu; while it is False, FormClosing hides the window before anything
    ''' else happens.
    ''' </summary>
    Private lByExit As Boolean
    ''' <summary>
    ''' True while tables may be open. It is cleared where opening failed or no data set was chosen,
    ''' so FormClosing then skips CloseAllFiles; Load starts it at True.
    ''' </summary>
    Private lCloseFiles As Boolean
#End Region
#Region "Check License"
    ''' <summary>
    ''' Reads a license code from a text file in the user data folder and, if
    ''' SysFunc.GetLicenseNumber accepts it, stores it in iLicCode and sets iLicense. Input
    ''' overwrites cLicCode on each pass, so only the last field survives: a file holding two
    ''' comma-separated values keeps the second. iLicCode is cleared first, but iLicense is only
    ''' ever set to True here; Load is where it is set False. It uses file number 1, the same number
    ''' GetDataPath uses.
    ''' </summary>
    Private Sub CheckLicense()
        SysVar.iLicCode = ""
        Dim cLicCode As String = ""
        Dim cLocalData As String = SysFunc.ReturnUserDataPath.ToString
        If System.IO.File.Exists(cLocalData.ToString & "Calnomex.TXT") Then
            FileOpen(1, cLocalData.ToString & "Calnomex.TXT", OpenMode.Input)
            While Not EOF(1) ' Check end of file
                Input(1, cLicCode)
            End While
            FileClose(1)
            ' Trimmed before validation so spaces around the stored code do not make the check
            ' fail.
            cLicCode = cLicCode.ToString.Trim
            If SysFunc.GetLicenseNumber(cLicCode.ToString) Then
                SysVar.iLicense = True
                SysVar.iLicCode = cLicCode.ToString
            End If

        End If
        cLicCode = Nothing
        cLocalData = Nothing
    End Sub
#End Region
#Region "Check Pop Up Screen - Tips"
    ''' <summary>
    ''' Shows the modal setup screen when the OpenHelp flag in the system-value table is set. The
    ''' table is moved to its first row before reading, so the flag always comes from that row. The
    ''' tables must already be open, which is why callers run this only after OpenAllDbf and a login
    ''' have succeeded.
    ''' </summary>
    Private Sub ChkPopUp()
        SysVar.TSysValueTable.First()
        If DBFOpen.GetBooleanData(SysVar.TSysValueTable, "OpenHelp") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' Lets the wait cursor appear before the setup form is built and shown.
            System.Windows.Forms.Application.DoEvents()
            Dim oSetup As New FrmSetup
            oSetup.ShowDialog()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
#End Region
#Region "Main Form Activated"
    ''' <summary>
    ''' Forces a garbage collection every time the main window becomes active, for example when
    ''' focus returns to it from a child screen.
    ''' </summary>
    Private Sub FrmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        System.GC.Collect()
    End Sub
#End Region
#Region "Form Closing"
    ''' <summary>
    ''' When the close does not come from the Exit menu, for instance from the window's close box,
    ''' the form is hidden first. Tables are closed only while lCloseFiles is True, so paths that
    ''' never opened the tables, or failed to reopen them, skip CloseAllFiles.
    ''' </summary>
    Private Sub FrmMain_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Not lByExit Then
            Me.Hide()
        End If
        If lCloseFiles Then
            DBFOpen.CloseAllFiles()
        End If
    End Sub
#End Region
#Region "Form Load"
    ''' <summary>
    ''' Resets the shared user, client and data-set globals, then calls LoadDataBaseDef to choose a
    ''' data set. If that returns True and no login has happened yet, it opens all tables, shows the
    ''' login dialog, loads defaults and checks the license. Application.Exit does not end this
    ''' method, so after a refused login the title and status-bar lines below still run with
    ''' whatever the globals hold.
    ''' </summary>
    Private Sub FrmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lTipPopUp As Boolean = False
        SysVar.iUserName = ""
        SysVar.iUserId = ""
        SysVar.iClientName = ""
        lByExit = False
        lCloseFiles = True
        SysVar.iUserEmail = ""
        StatBarPan2.Text = " "
        StatBarPan3.Text = Today()                           ' add current date in Status bar
        ' Single spaces rather than empty text, so the later .Trim calls put nothing in the title
        ' until GetDataPath fills these.
        SysVar.iDataFilePath = " "
        SysVar.iDataFileName = " "
        SysVar.iLicense = False
        ' Shown before the data-set and login dialogs so they open over a visible owner window.
        Me.Show()
        If LoadDataBaseDef() Then
            Dim lOpenOk As Boolean = True
            If Not SysVar.iLoginSuccess Then
                lOpenOk = True
            End If
            ' lOpenOk is True on every path, so iLoginSuccess alone decides whether the tables are
            ' opened and the login dialog is shown here.
            If lOpenOk And Not SysVar.iLoginSuccess Then
                If Not DBFOpen.OpenAllDbf Then
                    ' Opening failed, so there is nothing for FormClosing to close.
                    lCloseFiles = False
                    Application.Exit()
                    Exit Sub
                End If
                Dim OnLoad As New LoginForm
                Dim i As DialogResult = OnLoad.ShowDialog(Me)
                ' DialogResult.No from the login form ends the application; any other result is
                ' treated as a successful login, and defaults and license are loaded only then.
                If i = Windows.Forms.DialogResult.No Then
                    Application.Exit()
                Else
                    SysFunc.LoadDefaults()
                    CheckLicense()
                    lTipPopUp = True
                End If
            Else
                ' Reached when iLoginSuccess was already True before this form loaded: no tables
                ' are opened and no login is shown, and only the title and status bar are set.
                If Not lOpenOk Then
                    lCloseFiles = True
                    Application.Exit()
                End If
                lTipPopUp = True
                Me.Text = "VSI - Very Simple Invoicing System         " & SysVar.iClientName.ToString.Trim & "        " & SysVar.iUserName.ToString & "    F1 - Help " & SysVar.iDataFileName.ToString.Trim
                StatBarPan2.Text = SysVar.iUserName.ToString
                Me.Focus()
            End If
        End If
        ' The upgrade menu is visible only for this fixed user id, compared trimmed and
        ' upper-case. It is decided here once and is not set again after a data-set switch.
        If SysVar.iUserId.ToString.Trim.ToUpper = "DEVADMIN01" Then
            GMSystemUpGrade.Visible = True
        Else
            GMSystemUpGrade.Visible = False
        End If
        Me.Text = "VSI - Very Simple Invoicing System          " & SysVar.iClientName.ToString.Trim & "        " & SysVar.iUserName.ToString & "    F1 - Help  " & SysVar.iDataFileName.ToString.Trim
        StatBarPan1.Text = "VSI - Very Simple Invoicing System            " & SysVar.iClientName.ToString.Trim & "        F1 - Help " & SysVar.iDataFileName.ToString.Trim
        ' True only after a login accepted in this method, or on the already-logged-in branch, so
        ' the pop-up reads the system-value table only in those cases.
        If lTipPopUp Then
            ChkPopUp()
        End If
        ' This runs on every path through Load, including after Application.Exit, when no data
        ' file is open and it copies nothing.
        SysFunc.LoadSysLogoFile()
        lTipPopUp = False
    End Sub
#End Region
#Region "Start of Menu Click Events"
    ''' <summary>
    ''' Marks the close as coming from Exit so FormClosing skips its Hide, then closes this form and
    ''' ends the application.
    ''' </summary>
    Private Sub GMFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMFileExit.Click
        lByExit = True
        Me.Hide()
        Me.Close()
        Application.Exit()
    End Sub
#Region "Subroutines"
    ''' <summary>
    ''' Reads PATH.TXT from the folder cPath and returns the data folder named there. The result is
    ''' empty if PATH.TXT is missing, if the named file does not exist, or if reading throws. Each
    ''' pass reads two fields, and the loop keeps only the last pair. Folder and file are joined
    ''' with no separator, so the stored folder must end with one: "D:\Acc\" plus "A1" tests
    ''' "D:\Acc\A1", while "D:\Acc" would test "D:\AccA1" and fail. iDataFilePath and iDataFileName
    ''' are replaced only on success; otherwise they keep their previous values.
    ''' </summary>
    Private Function GetDataPath(ByVal cPath As String) As String
        Dim cDataPath As String = ""
        Dim cDataFile As String = ""
        ' The default result is the empty folder, which is returned unless the data file is found.
        GetDataPath = cDataPath.ToString
        Try
            If System.IO.File.Exists(cPath & "PATH.TXT") Then  ' If user file exists, get data path from it and check existence of data file
                FileOpen(1, cPath & "PATH.TXT", OpenMode.Input)
                While Not EOF(1)  ' Check end of file
                    Input(1, cDataPath)
                    Input(1, cDataFile)
                End While
                FileClose(1)
                cDataPath = cDataPath.ToString.Trim
                ' The file name is tested untrimmed but stored trimmed in the globals.
                If System.IO.File.Exists(cDataPath & cDataFile.ToString) Then  'Data file path exist, store cDataPath in GetDataPath for return
                    GetDataPath = cDataPath.ToString
                    SysVar.iDataFilePath = cDataPath.ToString
                    SysVar.iDataFileName = cDataFile.ToString.Trim
                End If
            End If
        Catch pError As Exception
            ' Releases file number 1 so CheckLicense or a later GetDataPath call can open it
            ' again; the result stays at its empty default.
            FileClose(1)
            MsgBox("Error in connecting to data file", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Data File Connection")
        End Try
        cDataPath = Nothing
        cDataFile = Nothing
    End Function
    ''' <summary>
    ''' Shows the SelVdb dialog with the folder found by GetDataPath, which may be empty, and
    ''' returns False unless the dialog closes with OK. On that path lCloseFiles is cleared because
    ''' no tables have been opened yet, and Application.Exit is requested. The caller must check the
    ''' result and skip opening tables.
    ''' </summary>
    Private Function LoadDataBaseDef() As Boolean
        Dim lContinue As Boolean = True
        Dim cAppPath As String = SysFunc.ReturnUserDataPath.ToString
        Dim cDataPath As String = GetDataPath(cAppPath.ToString)
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim sVDB As SelVdb = New SelVdb(cDataPath.ToString)
        If sVDB.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then
            lContinue = False
            lCloseFiles = False
            Application.Exit()
        End If
        System.Windows.Forms.Cursor.Current = Cursors.Default
        LoadDataBaseDef = lContinue
        cDataPath = Nothing
        cAppPath = Nothing
    End Function
#End Region
#Region "Start Of File Menu Option"
    ''' <summary>
    ''' Closes every table, runs the ReIndex dialog, reopens the tables, and then recomputes each
    ''' customer's balance. Customers are walked in CUSTOMER_CUSTID order. Each balance comes from
    ''' SysFunc.GetCustomerBalance for that Cust_Id and is written back under a record lock. A
    ''' record that cannot be locked keeps its old balance and the loop moves on, so one locked
    ''' customer does not stop the pass.
    ''' </summary>
    Private Sub GMFileReIndex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMFileReIndex.Click
        DBFOpen.CloseAllFiles()
        Dim iOReIndex As ReIndex
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        iOReIndex = New ReIndex(False)
        If iOReIndex.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
        iOReIndex.Dispose()
        ' If reopening fails, lCloseFiles is cleared so FormClosing does not call CloseAllFiles on
        ' tables that are not open.
        If Not DBFOpen.OpenAllDbf() Then ' This is condition applicable when errror in opening data file
            lCloseFiles = False
            Application.Exit()
            Exit Sub
        End If
        Dim iOStatus As New frmStatus
        iOStatus.Show("Checking Data Integrity.... Please wait.....")
        Dim nCustBalance As Double = 0
        SysVar.TCustomerTable.ActiveIndex = "CUSTOMER_CUSTID"
        SysVar.TCustomerTable.First()
        While Not SysVar.TCustomerTable.EndOfTable
            nCustBalance = 0
            ' The balance is reset to 0 before each lookup so a value from the previous customer
            ' is never carried over.
            nCustBalance = SysFunc.GetCustomerBalance(DBFOpen.GetStrData(SysVar.TCustomerTable, "Cust_Id").ToString)
            If DBFOpen.LockRecord(SysVar.TCustomerTable, "Customer File") Then
                SysVar.TCustomerTable.PutDouble("Balance", nCustBalance)
                SysVar.TCustomerTable.Post()
                ' Releases the lock taken by LockRecord on this row before Next moves on.
                SysVar.TCustomerTable.Unlock(SysVar.TCustomerTable.CurrentRow.RowId)
            End If
            SysVar.TCustomerTable.Next()
        End While
        nCustBalance = 0
        iOStatus.Dispose()
    End Sub
    ''' <summary>
    ''' Saves the current folder and file name, trimmed and upper-case, closes all tables, and lets
    ''' the DataPath dialog change the globals. A change in either value counts as a new data set:
    ''' the tables are reopened and the full login, defaults, license and pop-up sequence runs. The
    ''' comparison ignores case and surrounding spaces, so "c:\acc\ " and "C:\ACC\" count as the
    ''' same set, and only the tables are reopened. The result of the DataPath dialog is not read;
    ''' only the globals decide.
    ''' </summary>
    Private Sub GMFileOpenExisting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMFileOpenExisting.Click
        Dim lTipPopUp As Boolean = False
        Dim cAppPath As String = SysVar.iDataFilePath.ToString.Trim.ToUpper   ' Save current data file Path prior to call to data path screen to check if user changed the path
        Dim cDataFile As String = SysVar.iDataFileName.ToString.Trim.ToUpper ' Save current data filename prior to call to data path screen to check if user changed the name
        DBFOpen.CloseAllFiles()
        Dim iODPath As DataPath
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        iODPath = New DataPath
        iODPath.ShowDialog(Me)
        If cAppPath.ToString <> SysVar.iDataFilePath.ToString.Trim.ToUpper Or cDataFile.ToString <> SysVar.iDataFileName.ToString.Trim.ToUpper Then
            If DBFOpen.OpenAllDbf Then
                Dim OnLoad As New LoginForm
                Dim i As DialogResult = OnLoad.ShowDialog(Me)
                ' Declining the login ends the application, but the title and status-bar lines
                ' below still run before it closes.
                If i = Windows.Forms.DialogResult.No Then
                    Application.Exit()
                Else
                    SysFunc.LoadDefaults()
                    CheckLicense()
                    lTipPopUp = True
                End If
                OnLoad.Dispose()
            Else
                Application.Exit()
                Exit Sub
            End If
        ElseIf Not DBFOpen.OpenAllDbf Then
            Application.Exit()
            Exit Sub
        End If
        Me.Text = "VSI - Very Simple Invoicing System          " & SysVar.iClientName.ToString.Trim & "        " & SysVar.iUserName.ToString & "    F1 - Help " & SysVar.iDataFileName.ToString.Trim
        StatBarPan2.Text = SysVar.iUserName.ToString
        SysVar.TSysValueTable.First()
        cDataFile = Nothing
        StatBarPan1.Text = "VSI - Very Simple Invoicing System            " & SysVar.iClientName.ToString.Trim & "        F1 - Help " & SysVar.iDataFileName.ToString.Trim
        System.Windows.Forms.Cursor.Current = Cursors.Default
        If lTipPopUp Then
            ChkPopUp()
        End If
        lTipPopUp = False
    End Sub
    ''' <summary>
    ''' Works like the open handler, but the NewSet dialog decides whether anything changes. Only on
    ''' OK is PATH.TXT read again and the saved folder and file, trimmed and upper-case, compared
    ''' with the new globals. A changed set runs the full open, login, defaults and license
    ''' sequence. An unchanged set or a cancelled dialog only reopens the tables closed above.
    ''' </summary>
    Private Sub GMFileCreateNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMFileCreateNew.Click
        Dim lTipPopUp As Boolean = False
        Dim cSavedPath As String = SysVar.iDataFilePath.ToString.Trim.ToUpper   ' Save current data file Path prior to call to data path screen to check if user changed the path
        Dim cSavedFile As String = SysVar.iDataFileName.ToString.Trim.ToUpper ' Save current data filename prior to call to data path screen to check if user changed the name
        Dim iODPath As NewSet
        DBFOpen.CloseAllFiles()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        iODPath = New NewSet
        If iODPath.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' GetDataPath reads Path.Txt from the user data folder again, so the globals hold the
            ' new selection. cSavedPath keeps the old path for the comparison below.
            GetDataPath(SysFunc.ReturnUserDataPath.ToString)
            If cSavedPath.ToString <> SysVar.iDataFilePath.ToString.Trim.ToUpper Or cSavedFile.ToString <> SysVar.iDataFileName.ToString.Trim.ToUpper Then
                If DBFOpen.OpenAllDbf Then
                    Dim OnLoad As New LoginForm
                    Dim i As DialogResult = OnLoad.ShowDialog(Me)
                    If i = Windows.Forms.DialogResult.No Then
                        Application.Exit()
                    Else
                        SysFunc.LoadDefaults()
                        CheckLicense()
                        lTipPopUp = True
                    End If
                    OnLoad.Dispose()
                Else
                    Application.Exit()
                    Exit Sub
                End If
            ElseIf Not DBFOpen.OpenAllDbf Then
                Application.Exit()
                Exit Sub
            End If
            Me.Text = "VSI - Very Simple Invoicing System         " & SysVar.iClientName.ToString.Trim & "        F1 - Help    " & SysVar.iUserName.ToString & "    " & SysVar.iDataFileName.ToString.Trim
            StatBarPan2.Text = SysVar.iUserName.ToString
            StatBarPan1.Text = "VSI - Very Simple Invoicing System            " & SysVar.iClientName.ToString.Trim & "        F1 - Help    " & SysVar.iDataFileName.ToString.Trim 'Add Description and Data File name to Status Bar
            System.Windows.Forms.Cursor.Current = Cursors.Default
        ElseIf Not DBFOpen.OpenAllDbf Then
            Application.Exit()
            Exit Sub
        End If
        iODPath.Dispose()
        iODPath = Nothing
        cSavedPath = Nothing
        cSavedFile = Nothing
        If lTipPopUp Then
            ChkPopUp()
        End If
        lTipPopUp = False
    End Sub
#End Region
#Region "Start of Main Menu Option"
    ''' <summary>
    ''' Each menu screen handler follows this pattern. SysFunc.ScrAccess is called with a screen
    ''' number and an access string, and only if it returns True is the screen created and shown
    ''' modelessly, so several screens can be open at once. The wait cursor covers only the form's
    ''' construction, because Show returns at once.
    ''' </summary>
    Private Sub GMInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMInvoice.Click
        If SysFunc.ScrAccess(3, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim ofInvoice As New FrmInv(0)
            ofInvoice.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Delegates to the Tables menu handler, so both entries pass the same ScrAccess check for
    ''' screen 2.
    ''' </summary>
    Private Sub GMCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMCustomer.Click
        GMTablesCustomer_Click(sender, e)
    End Sub
#End Region
#Region "Start of Tables Menu Option"
    Private Sub GMTablesInvDetType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMTablesInvDetType.Click
        If SysFunc.ScrAccess(5, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim iOpersonal As New FrmInvType
            iOpersonal.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If

    End Sub
    Private Sub GMTablePayType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMTablePayType.Click
        If SysFunc.ScrAccess(5, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim iOpersonal As New FrmPayType
            iOpersonal.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If

    End Sub
    Private Sub GMTablesCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMTablesCustomer.Click
        If SysFunc.ScrAccess(2, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oCust As New FrmCust
            oCust.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
#End Region
#End Region
#Region "Start of Systems Menu Option"
    ''' <summary>
    ''' Passes "W" alone to ScrAccess, as the company-defaults, e-mail, global-change, receipt and
    ''' reversal handlers also do, instead of the "WV" used by most screens.
    ''' </summary>
    Private Sub GMSystemSalesTax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMSystemSalesTax.Click
        If SysFunc.ScrAccess(1, "W") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oSalesTax As New TaxDefault
            oSalesTax.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub GMSystemLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMSystemLogo.Click
        If SysFunc.ScrAccess(1, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oLogo As New Logo
            oLogo.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub GMSystemGridSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMSystemGridSet.Click
        ' Only the current user's layout rows are removed. Find is run again from the start after
        ' each delete, until no row for the user remains or a row cannot be locked.
        If MsgBox("Reset all Grid Layout to Default Settings?", MsgBoxStyle.YesNo, "Reset Grid Layout") = MsgBoxResult.Yes Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim lAllSet As Boolean = True
            While lAllSet
                If SysVar.TGrLayOutTable.Find("USERID:" & SysFunc.PrepareStr(SysVar.iUserId.ToString), "GRLAYOUT_USERGR", True, False) Then
                    ' A row that cannot be locked ends the loop, and that row and any other rows
                    ' for this user stay in place.
                    If DBFOpen.LockRecord(SysVar.TGrLayOutTable, "System Grid Record") Then
                        SysVar.TGrLayOutTable.Delete()
                        SysVar.TGrLayOutTable.Post()
                        SysVar.TGrLayOutTable.Unlock(SysVar.TGrLayOutTable.CurrentRow.RowId)
                    Else
                        lAllSet = False
                    End If
                Else
                    lAllSet = False
                End If
            End While
            System.Windows.Forms.Cursor.Current = Cursors.Default
            MsgBox("All Grid Reset to default settings", MsgBoxStyle.Information, "Reset Grid Layouts")
            lAllSet = False
        End If
    End Sub
    ''' <summary>
    ''' Opens the license-key screen with no ScrAccess check, as the About, change-password,
    ''' letterhead, fax-cover, help, re-index and backup handlers also do.
    ''' </summary>
    Private Sub GMSystemLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMSystemLicense.Click
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim iLic As New LicKey
        iLic.Show()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
    Private Sub GMSystemAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMSystemAbout.Click
        ' Modal screens here are disposed as soon as ShowDialog returns.
        Dim iOAbout As New AboutBox
        iOAbout.ShowDialog(Me)
        iOAbout.Dispose()
    End Sub
    ''' <summary>
    ''' Shown modally so that the title and status bar are rebuilt only after it closes, picking up
    ''' any client or user name now held in SysVar.
    ''' </summary>
    Private Sub GMSystemCompanyDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMSystemCompanyDefaults.Click
        If SysFunc.ScrAccess(1, "W") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oSysValue As New SysValue
            oSysValue.ShowDialog()
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Me.Text = "VSI - Very Simple Invoicing System       " & SysVar.iClientName.ToString.Trim & "         " & SysVar.iUserName.ToString & "    F1 - Help " & SysVar.iDataFileName.ToString.Trim
            StatBarPan1.Text = "VSI - Very Simple Invoicing System            " & SysVar.iClientName.ToString.Trim & "      F1 - Help   " & SysVar.iDataFileName.ToString.Trim
            StatBarPan2.Text = SysVar.iUserName.ToString
        End If
    End Sub
#End Region
#Region "Start of User Menu Option"
    Private Sub GMSystemUserMaint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMSystemUserMaint.Click
        If SysFunc.ScrAccess(1, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oUser As New FrmUser
            oUser.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub GMSystemChangPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMSystemChangPassword.Click
        Dim iOChgPass As New ChgPass
        iOChgPass.ShowDialog(Me)
        iOChgPass.Dispose()
    End Sub
    Private Sub GMTablesSalesperson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMTablesSalesperson.Click
        If SysFunc.ScrAccess(5, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oEmpl As New FrmEmployee
            oEmpl.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
#Region "Payable Menu"
    Private Sub GMPayablesInvoices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMPayablesInvoices.Click
        If SysFunc.ScrAccess(6, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim ofPayable As New Payable
            ofPayable.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub GMPayablePayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMPayablePayment.Click
        If SysFunc.ScrAccess(7, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim ofPayable As New APPay
            ofPayable.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub GMPayablesVendor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMPayablesVendor.Click
        If SysFunc.ScrAccess(5, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim ofVendor As New FrmVendor
            ofVendor.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub GMPayableType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMPayableType.Click
        If SysFunc.ScrAccess(6, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oAP As New FrmApType
            oAP.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub GMPayableReversePayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMPayableReversePayment.Click
        If SysFunc.ScrAccess(7, "W") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oAP As New ApRev
            oAP.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub GMPayableReportsAging_Click(sender As System.Object, e As System.EventArgs) Handles GMPayableReportsAging.Click
        If SysFunc.ScrAccess(8, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oPrint As New PrPayAge
            oPrint.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub GMPayableReportsOutStandingDueDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMPayableReportsOutStandingDueDate.Click
        If SysFunc.ScrAccess(8, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oPrint As New PrPayDue
            oPrint.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub GMPayablesReportsPayablesList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMPayablesReportsPayablesList.Click
        If SysFunc.ScrAccess(8, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oPrint As New PrPayList
            oPrint.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub GMPayableReportsPayableType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMPayableReportsPayableType.Click
        If SysFunc.ScrAccess(8, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oPrint As New PrPayPAT
            oPrint.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub GMPayableReportsPayablePaidList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMPayableReportsPayablePaidList.Click
        If SysFunc.ScrAccess(8, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oPrint As New PrPayDet
            oPrint.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
#End Region
#Region "Start of Report Menu Option"
    Private Sub GMReportsStatement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMReportsStatement.Click
        If SysFunc.ScrAccess(8, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oPrint As New PrState
            oPrint.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub GMReportsInvoiceList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMReportsInvoiceListClosed.Click
        If SysFunc.ScrAccess(8, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oPrint As New PrInvList
            oPrint.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub GMReportsInvoiceListOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMReportsInvoiceListOpen.Click
        If SysFunc.ScrAccess(8, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oPrint As New PrInvOpen
            oPrint.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Runs modally, then disposes the report and forces a garbage collection before resetting the
    ''' cursor, as the sales-by-type and bad-debt reports also do.
    ''' </summary>
    Private Sub GMReportsAgingList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMReportsAgingList.Click
        If SysFunc.ScrAccess(8, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Oprint As New AgedAr(True)
            Oprint.ShowDialog()
            Oprint.Dispose()
            GC.Collect()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub GMPrintInvoices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMPrintInvoices.Click
        If SysFunc.ScrAccess(3, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oPrint As New PrInv
            oPrint.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
#Region "Start of Global Menu Option"
    ''' <summary>
    ''' The global code-change screens all require ScrAccess screen 1 with "W".
    ''' </summary>
    Private Sub GMGlobalChangeCustCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMGlobalChangeCustCode.Click
        If SysFunc.ScrAccess(1, "W") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oChgID As New CustChg
            oChgID.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub GMGlobalVendorCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMGlobalVendorCode.Click
        If SysFunc.ScrAccess(1, "W") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oChgID As New ChgVendor
            oChgID.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub GMGlobalSalesManId_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMGlobalSalesManId.Click
        If SysFunc.ScrAccess(1, "W") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oChgID As New ChgEmp
            oChgID.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
#End Region
    Private Sub GMReportsSalesDetailType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMReportsSalesDetailType.Click
        If SysFunc.ScrAccess(8, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oPrint As New PrDetType
            oPrint.ShowDialog()
            oPrint.Dispose()
            GC.Collect()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub GMReportsARReceiptsDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMReportsARReceiptsDetail.Click
        If SysFunc.ScrAccess(8, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oPrint As New PrRecDet
            oPrint.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub GMReportsARReceiptsSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMReportsARReceiptsSummary.Click
        If SysFunc.ScrAccess(8, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oPrint As New PrRecSum
            oPrint.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub GMReportsSalesTaxList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMReportsSalesTaxList.Click
        If SysFunc.ScrAccess(8, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oPrint As New PrTaxSub
            oPrint.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub GMReportsCustOutstandingInvoiceList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMReportsCustOutstandingInvoiceList.Click
        If SysFunc.ScrAccess(8, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oPrint As New PrCustSales
            oPrint.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub GMReportsCustOutstandingList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMReportsCustOutstandingList.Click
        If SysFunc.ScrAccess(8, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oPrint As New PrCustOut
            oPrint.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub GMReportsTableMiscLetterhead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMReportsTableMiscLetterhead.Click
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim oPrint As New PrLetterH()
        oPrint.Show()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
    Private Sub GMReportsTableMiscFaxCover_Click(sender As System.Object, e As System.EventArgs) Handles GMReportsTableMiscFaxCover.Click
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim oPrint As New PrFaxCover()
        oPrint.Show()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
    Private Sub GMReportsTableCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMReportsTableCustomer.Click
        If SysFunc.ScrAccess(8, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oPrint As New PrCustList()
            oPrint.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub GMReportsTableVendor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMReportsTableVendor.Click
        If SysFunc.ScrAccess(8, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oPrint As New PrVendList()
            oPrint.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
#End Region
#End Region
#Region "Start of Tool Strip Menu Option"
    ''' <summary>
    ''' Routes toolbar clicks to the matching menu handlers by item name, trimmed and upper-cased,
    ''' so each button passes the same access check as its menu entry. Names not listed are ignored.
    ''' </summary>
    Private Sub TSMenu_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TSMenu.ItemClicked
        Dim cItem As String = e.ClickedItem.Name.ToString.Trim.ToUpper
        Select Case cItem
            Case "TSMENUINVOICE"
                GMInvoice_Click(sender, e)
            Case "TSMENUCUSTOMER"
                GMCustomer_Click(sender, e)
            Case "TSMENURECEIPTS"
                GMReceiptsReceive_Click(sender, e)
            Case "TSMENUPRINVOICES"
                GMPrintInvoices_Click(sender, e)
            Case "TSMENUPAYABLES"
                GMPayablesInvoices_Click(sender, e)
            Case "TSMENUEXIT"
                GMFileExit_Click(sender, e)
        End Select
    End Sub
#End Region
#Region "Start Of Receipts Menu Option"
    ''' <summary>
    ''' Receiving and reversing receipts both require ScrAccess screen 4 with "W".
    ''' </summary>
    Private Sub GMReceiptsReceive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMReceiptsReceive.Click
        If SysFunc.ScrAccess(4, "W") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim iOPayInv As New PayInv(" ")
            iOPayInv.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub GMReceiptsReverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMReceiptsReverse.Click
        If SysFunc.ScrAccess(4, "W") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oReverse As New Reverse
            oReverse.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
#End Region
#Region "Start of Additional Report (Through Menu) Option"
    Private Sub GMReportsSalesBySalesPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMReportsSalesBySalesPerson.Click
        If SysFunc.ScrAccess(8, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oPrint As New PrSalesPerson
            oPrint.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub GMReportsTableXMasCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMReportsTableXMasCustomer.Click
        If SysFunc.ScrAccess(8, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim OPrint As New Prxmas()
            OPrint.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Repeats the fixed-user check from Load, so the upgrade screen opens only for that id, and
    ''' only after the user confirms.
    ''' </summary>
    Private Sub GMSystemUpGrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMSystemUpGrade.Click
        If SysVar.iUserId.ToString.Trim.ToUpper = "DEVADMIN01" Then
            If MsgBox("Are you sure?", MsgBoxStyle.YesNo, "Upgrade from Previous Version") = MsgBoxResult.Yes Then
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                Dim iO As New FrmUpdate
                iO.Show()
            End If
        End If
    End Sub
    Private Sub GMReportsSalesBadDebt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMReportsSalesBadDebt.Click
        If SysFunc.ScrAccess(8, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim iOBad As New PrBadDebt()
            iOBad.ShowDialog()
            iOBad.Dispose()
            GC.Collect()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Closes every table for the modal Backup dialog and reopens them afterwards. If reopening
    ''' fails the application is ended, and the dialog is not disposed on that path.
    ''' </summary>
    Private Sub GMFileBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMFileBackup.Click
        DBFOpen.CloseAllFiles()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim OBackUp As New Backup
        OBackUp.ShowDialog(Me)
        If Not DBFOpen.OpenAllDbf Then
            Application.Exit()
            Exit Sub
        End If
        OBackUp.Dispose()
        OBackUp = Nothing
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
    Private Sub GMHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMHelp.Click
        ' Opens the compiled help file from the executable's own folder, taken from
        ' Application.StartupPath.
        Help.ShowHelp(Me, Application.StartupPath.ToString & "\" & "VSI_System.chm")
    End Sub
    Private Sub GMReportsInvoiceDetailList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMReportsInvoiceDetailList.Click
        If SysFunc.ScrAccess(8, "WV") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim oPrint As New PrInvDet
            oPrint.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub GMSystemEMailDef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMSystemEMailDef.Click
        If SysFunc.ScrAccess(1, "W") Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim ofSMTP As New FrmSMTP
            ofSMTP.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
End Class
