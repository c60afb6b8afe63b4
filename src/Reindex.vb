' Rebuilds the indexes of the invoicing data tables from a form, and records in the INDDATE table
' the date and user of each table's last rebuild. On load the form opens the database file
' exclusively into vDb and fills each table's date and user boxes from INDDATE. In normal mode it
' first releases the program's shared connection. LoadIndFile must succeed before btnIndex_Click
' can work. For each ticked box, btnIndex_Click drops a table's regular indexes, creates its fixed
' set again and calls UpDateIndDate to save and show the new stamp. All table work shares the
' single cursor tTable, and lClosed tells the exit paths whether vDb still needs closing.
Imports VistaDB.DDA

Partial Public Class ReIndex
    ''' <summary>
    ''' Database handle opened in ExclusiveReadWrite mode by LoadIndFile and again by
    ''' btnIndex_Click. Every table below is opened through it, and it is closed before PackDatabase
    ''' works on the same file path.
    ''' </summary>
    Dim vDb As IVistaDBDatabase
    ''' <summary>
    ''' The single table cursor shared by every method. Each open replaces it, so LoadSetIndDate and
    ''' LoadSetUserId read whatever row it sits on, and DelIndFile drops indexes from whatever table
    ''' it currently holds.
    ''' </summary>
    Dim tTable As IVistaDBTable
    Dim nTimes As Long

    ''' <summary>
    ''' True once vDb must not be closed again by this form. It is set when an exclusive open fails
    ''' and after indexing finishes. ReIndex_Load resets it to False before the first open, and
    ''' btnExit_Click and FormClosing test it before calling vDb.Close.
    ''' </summary>
    Private lClosed As Boolean
    ''' <summary>
    ''' Set from the constructor. When True, Load leaves VDatabase open and starts btnIndex_Click by
    ''' itself once the open succeeds. Packing is skipped, the form exits through btnExit_Click when
    ''' the work ends, and FormClosing clears the flag.
    ''' </summary>
    Private lIndexAllNow As Boolean

    ''' <summary>
    ''' Pass True to run the rebuild automatically as soon as the form loads and leave afterwards;
    ''' pass False to wait for the user to tick boxes and press the index button.
    ''' </summary>
    Public Sub New(ByVal lInd As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        lIndexAllNow = lInd
    End Sub

    ''' <summary>
    ''' Formats the IndDate column of the current INDDATE row as two-digit month, two-digit day and
    ''' four-digit year, so day five of month three becomes 03/05 followed by the year. The
    ''' separator comes from the current culture, as '/' does in a .NET date format. A null column
    ''' returns an empty string, which blanks the box. The cursor must already sit on the wanted
    ''' row.
    ''' </summary>
    Private Function LoadSetIndDate() As String

        Dim g_Date As String = ""

        If Not tTable.Get("IndDate").IsNull Then
            g_Date = Format(tTable.Get("IndDate").Value, "MM/dd/yyyy")
        End If

        Return g_Date.ToString

    End Function
    ''' <summary>
    ''' Reads UserId from the current tTable row through DBFOpen.GetStrData and trims leading and
    ''' trailing blanks, so a padded stored value shows without them.
    ''' </summary>
    Private Function LoadSetUserId() As String

        Dim g_UserId As String = DBFOpen.GetStrData(tTable, "UserId").ToString.Trim

        Return g_UserId.ToString

    End Function

    ''' <summary>
    ''' Stamps today's date and iUserId on the INDDATE row for cFile, updating the row when Find
    ''' locates it and inserting one otherwise. It then copies the stored values back into that
    ''' table's pair of boxes. It reopens INDDATE itself because each caller has closed its indexed
    ''' table first, and its Find depends on the FILENAME index that LoadIndFile rebuilt.
    ''' </summary>
    Private Sub UpDateIndDate(ByVal cFile As String)

        tTable = vDb.OpenTable("INDDATE", True, False)
        ' Names under 8 characters, such as TRANS or PASSWD, go through SysFunc.FillInSpace with
        ' width 8; CUSTOMER, RECEIPTS and EMPLOYEE are already 8 long and pass unchanged.
        If cFile.ToString.Length < 8 Then cFile = SysFunc.FillInSpace(cFile.ToString, 8)
        ' Upper-casing keeps the stored FileName and the name comparisons below in the same case
        ' as the constant names.
        cFile = cFile.ToString.ToUpper

        ' Now.Date drops the time of day, so the stored stamp is the start of the current day.
        ' Post writes the change, and the boxes below read the row the cursor is on after it.
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            tTable.PutDateTime("IndDate", Now.Date)
            tTable.PutString("UserId", iUserId.ToString)
            tTable.Post()
        Else
            ' No row exists for this name yet. Insert starts a blank row and the three Put calls
            ' fill it before Post writes it, so the first rebuild of a table creates its INDDATE
            ' entry.
            tTable.Insert()
            tTable.PutString("UserId", iUserId.ToString)
            tTable.PutString("FileName", cFile.ToString)
            tTable.PutDateTime("IndDate", Now.Date)
            tTable.Post()
        End If

        ' Each block compares the trimmed name, so the padding added above does not stop a match,
        ' and only the block whose name matches fills its boxes. Refresh repaints at once, because
        ' the UI thread stays busy with the next table and would otherwise delay the redraw.
        If cFile.ToString.Trim = "RECEIPTS" Then

            txtReceiptsDate.Text = LoadSetIndDate()
            txtReceiptsUser.Text = LoadSetUserId()

            txtReceiptsDate.Refresh()
            txtReceiptsUser.Refresh()

        End If


        If cFile.ToString.Trim = "CUSTOMER" Then

            txtCustomerDate.Text = LoadSetIndDate()
            txtCustomerUser.Text = LoadSetUserId()

            txtCustomerDate.Refresh()
            txtCustomerUser.Refresh()

        End If

        If cFile.ToString.Trim = "INVTYPE" Then

            txtInvTypeDate.Text = LoadSetIndDate()
            txtInvTypeUser.Text = LoadSetUserId()

            txtInvTypeDate.Refresh()
            txtInvTypeUser.Refresh()

        End If

        If cFile.ToString.Trim = "INVDET" Then

            txtInvDetDate.Text = LoadSetIndDate()
            txtInvDetUser.Text = LoadSetUserId()

            txtInvDetDate.Refresh()
            txtInvDetUser.Refresh()

        End If

        If cFile.ToString.Trim = "INVOICE" Then

            txtInvoiceDate.Text = LoadSetIndDate()
            txtInvoiceUser.Text = LoadSetUserId()

            txtInvoiceDate.Refresh()
            txtInvoiceUser.Refresh()


        End If

        If cFile.ToString.Trim = "OFFSET" Then

            txtOffSetDate.Text = LoadSetIndDate()
            txtOffSetUser.Text = LoadSetUserId()

            txtOffSetDate.Refresh()
            txtOffSetUser.Refresh()

        End If

        If cFile.ToString.Trim = "INVNOTE" Then

            txtInvNoteDate.Text = LoadSetIndDate()
            txtInvNoteUser.Text = LoadSetUserId()

            txtInvNoteDate.Refresh()
            txtInvNoteUser.Refresh()

        End If

        If cFile.ToString.Trim = "PASSWD" Then

            txtPassWdDate.Text = LoadSetIndDate()
            txtPassWdUser.Text = LoadSetUserId()

            txtPassWdDate.Refresh()
            txtPassWdUser.Refresh()

        End If

        If cFile.ToString.Trim = "PAYTYPE" Then

            txtPayTypeDate.Text = LoadSetIndDate()
            txtPayTypeUser.Text = LoadSetUserId()

            txtPayTypeDate.Refresh()
            txtPayTypeUser.Refresh()

        End If

        If cFile.ToString.Trim = "EMPLOYEE" Then

            txtEmployeeDate.Text = LoadSetIndDate()
            txtEmployeeUser.Text = LoadSetUserId()

            txtEmployeeDate.Refresh()
            txtEmployeeUser.Refresh()

        End If

        If cFile.ToString.Trim = "TRANS" Then

            TxtTransDate.Text = LoadSetIndDate()
            TxtTransUser.Text = LoadSetUserId()

            TxtTransDate.Refresh()
            TxtTransUser.Refresh()

        End If

        If cFile.ToString.Trim = "APTYPE" Then

            txtApTypeDate.Text = LoadSetIndDate()
            txtApTypeUser.Text = LoadSetUserId()

            txtApTypeDate.Refresh()
            txtApTypeUser.Refresh()

        End If

        If cFile.ToString.Trim = "VENDOR" Then

            txtVendorDate.Text = LoadSetIndDate()
            txtVendorUser.Text = LoadSetUserId()

            txtVendorDate.Refresh()
            txtVendorUser.Refresh()

        End If

        If cFile.ToString.Trim = "PAYABLE" Then

            txtPayableDate.Text = LoadSetIndDate()
            txtPayableUser.Text = LoadSetUserId()

            txtPayableDate.Refresh()
            txtPayableUser.Refresh()

        End If

        ' Closing INDDATE frees the shared tTable for the next table that btnIndex_Click opens.
        tTable.Close()

    End Sub
    ''' <summary>
    ''' Opens the database exclusively and fills the date and user boxes from INDDATE. Returns False
    ''' when the exclusive open fails. In that case lClosed is True and vDb
    ''' was never opened.
    ''' </summary>
    Private Function LoadIndFile() As Boolean

        Dim cFile As String = ""

        ' Presetting the return value makes the Exit Function in the Catch block return False.
        LoadIndFile = False

        Try
            ' The exclusive open fails while another connection holds the file, which is why
            ' ReIndex_Load first releases VDatabase and the provider pools in normal mode.
            vDb = VistaDB.DDA.VistaDBEngine.Connections.OpenDDA.OpenDatabase(iDataFilePath.ToString & iDataFileName.ToString, VistaDB.VistaDBDatabaseOpenMode.ExclusiveReadWrite, Nothing)
        Catch ex As VistaDB.Diagnostic.VistaDBException
            ' ErrorId 117 gets a message telling the operator to log all users out; any other
            ' VistaDB error shows its own text. Only VistaDBException is caught, so other
            ' exceptions propagate to the Load handler.
            If ex.ErrorId = 117 Then

                MsgBox("CANNOT Open Database in exclusive Mode. Log all the users out of the system before proceeding.", vbCritical, "System Data File Access")
            Else
                MsgBox(ex.Message, vbCritical, "System Data File Access")
            End If
            ' Marks vDb as not open, so btnExit_Click and FormClosing skip closing it.
            lClosed = True

            Exit Function
        End Try

        ' Every regular index on INDDATE is dropped and FILENAME is built again on each load,
        ' before the Find calls below and those in UpDateIndDate rely on it.
        tTable = vDb.OpenTable("INDDATE", True, False)
        IndexExists("INDDATE")
        tTable.CreateIndex("FILENAME", "FILENAME", False, False)
        tTable.Post()

        ' Each name carries trailing spaces before SysFunc.PrepareStr builds the key. A table with
        ' no INDDATE row leaves its boxes as designed. The fourteen lookups differ only in the
        ' name and the pair of boxes filled.
        cFile = "RECEIPTS            "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtReceiptsDate.Text = LoadSetIndDate()
            txtReceiptsUser.Text = LoadSetUserId()
        End If

        cFile = "CUSTOMER            "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtCustomerDate.Text = LoadSetIndDate()
            txtCustomerUser.Text = LoadSetUserId()
        End If

        cFile = "INVTYPE             "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtInvTypeDate.Text = LoadSetIndDate()
            txtInvTypeUser.Text = LoadSetUserId()
        End If

        cFile = "INVDET              "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtInvDetDate.Text = LoadSetIndDate()
            txtInvDetUser.Text = LoadSetUserId()
        End If

        cFile = "INVOICE             "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtInvoiceDate.Text = LoadSetIndDate()
            txtInvoiceUser.Text = LoadSetUserId()
        End If

        cFile = "OFFSET              "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtOffSetDate.Text = LoadSetIndDate()
            txtOffSetUser.Text = LoadSetUserId()
        End If

        cFile = "INVNOTE             "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtInvNoteDate.Text = LoadSetIndDate()
            txtInvNoteUser.Text = LoadSetUserId()
        End If

        cFile = "PASSWD              "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtPassWdDate.Text = LoadSetIndDate()
            ' TxtPasswdUser and txtPassWdUser are the same control, because Visual Basic
            ' identifiers ignore case; the same holds for TxtTransUser and txtTransUser.
            TxtPasswdUser.Text = LoadSetUserId()
        End If

        cFile = "PAYTYPE             "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtPayTypeDate.Text = LoadSetIndDate()
            txtPayTypeUser.Text = LoadSetUserId()
        End If

        cFile = "EMPLOYEE            "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtEmployeeDate.Text = LoadSetIndDate()
            txtEmployeeUser.Text = LoadSetUserId()
        End If

        cFile = "TRANS               "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            TxtTransDate.Text = LoadSetIndDate()
            txtTransUser.Text = LoadSetUserId()
        End If

        cFile = "APTYPE              "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtApTypeDate.Text = LoadSetIndDate()
            txtApTypeUser.Text = LoadSetUserId()
        End If

        cFile = "VENDOR              "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtVendorDate.Text = LoadSetIndDate()
            txtVendorUser.Text = LoadSetUserId()
        End If

        cFile = "PAYABLE             "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtPayableDate.Text = LoadSetIndDate()
            txtPayableUser.Text = LoadSetUserId()
        End If

        ' INDDATE is closed before returning, and UpDateIndDate reopens it after each table is
        ' rebuilt.
        tTable.Close()

        cFile = Nothing
        Return True

    End Function

    ''' <summary>
    ''' Runs however the form closes, including after btnExit_Click sets DialogResult. vDb is closed
    ''' only while lClosed is False. The references are then dropped, lIndexAllNow is reset and a
    ''' collection is forced.
    ''' </summary>
    Private Sub ReIndex_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Not lClosed Then
            vDb.Close()
        End If

        tTable = Nothing
        vDb = Nothing
        lIndexAllNow = False

        GC.Collect()

    End Sub

    ''' <summary>
    ''' The order matters: tool tips first, then the release of the shared connection, then the
    ''' exclusive open, and the automatic run only after a successful open.
    ''' </summary>
    Private Sub ReIndex_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ToolTip.SetToolTip(btnIndex, "Index Files Selected")
        ToolTip.SetToolTip(btnExit, "Exit Data File Index")

        ' In normal mode the shared VDatabase connection and all pooled provider connections are
        ' released first, so this process does not itself hold the file during the exclusive open.
        ' In index-all mode they are left alone.
        If Not lIndexAllNow Then
            VDatabase.Close()
            VistaDB.Provider.VistaDBConnection.ClearAllPools()
        End If

        lClosed = False

        ' A failed open sets DialogResult, which closes a modally shown form. lClosed is True by
        ' then, so the automatic run below is skipped too.
        If Not LoadIndFile() Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If

        ' Index-all mode starts the work straight from Load with the same sender and event args,
        ' and btnIndex_Click leaves through btnExit_Click when done.
        If lIndexAllNow And Not lClosed Then
            btnIndex_Click(sender, e)
        End If

        ' Restores the normal cursor once loading, and any automatic run, has finished.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens cFile into the shared tTable and always returns True. A table that cannot be opened
    ''' raises a VistaDB exception here instead of returning False, so every If around this call
    ''' runs its body when control comes back.
    ''' </summary>
    Private Function OpenExcFile(ByVal cFile As String) As Boolean

        tTable = vDb.OpenTable(cFile.ToString, True, False)

        Return True

    End Function

    ''' <summary>
    ''' Works on the table currently in tTable, so callers open the table before calling. Afterwards
    ''' the table has no regular indexes and is ready for the CreateIndex calls that follow.
    ''' </summary>
    Private Sub DelIndFile(ByVal cFile As String)

        Dim oIndexes As IVistaDBIndexCollection = tTable.RegularIndexes

        For Each oIndex As IVistaDBIndexInformation In oIndexes
            tTable.DropIndex(oIndex.Name)
        Next

        oIndexes = Nothing

    End Sub

    ''' <summary>
    ''' Clears the current table's regular indexes, then lets queued window messages run, so the
    ''' form can repaint between slow index steps.
    ''' </summary>
    Private Sub IndexExists(ByVal cFile As String)

        DelIndFile(cFile.ToString)
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' For each ticked box it opens the tables, drops and rebuilds their indexes and closes each
    ''' one, stamping INDDATE for those that have boxes. In normal mode it then packs the whole
    ''' file. Both buttons stay disabled during the run so a second click cannot start overlapping
    ''' work on the shared tTable.
    ''' </summary>
    Private Sub btnIndex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIndex.Click

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        btnIndex.Enabled = False
        btnExit.Enabled = False

        lblMsg.Text = "Packing Database - Please Wait...."
        lblMsg.Refresh()

        ' The handle from LoadIndFile is closed and the file is opened exclusively again. On
        ' failure lClosed is set, the cursor and buttons are restored, and in index-all mode the
        ' form exits at once.
        vDb.Close()

        Try
            vDb = VistaDB.DDA.VistaDBEngine.Connections.OpenDDA.OpenDatabase(iDataFilePath.ToString & iDataFileName.ToString, VistaDB.VistaDBDatabaseOpenMode.ExclusiveReadWrite, Nothing)
        Catch ex As VistaDB.Diagnostic.VistaDBException
            If ex.ErrorId = 117 Then

                MsgBox("CANNOT Open Database in Exclusive Mode. Data file open by another user.  Please log all the users out of the G/I System before proceeding.", vbCritical, "System Data File Access")
            Else
                MsgBox(ex.Message, vbCritical, "System Data File Access")
            End If
            lClosed = True

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            btnIndex.Enabled = True
            btnExit.Enabled = True

            If lIndexAllNow Then
                btnExit_Click(sender, e)
            End If

            Exit Sub
        End Try

        ' The user file box also rebuilds GRLAYOUT, which gets no INDDATE stamp. PBar is reset to
        ' 0 for each table and Step is set per table; here three PerformStep calls of 33 reach 99.
        If ChkPassWd.Checked Then

            lblMsg.Text = "Packing User File"
            lblMsg.Refresh()

            PBar.Step = 33
            PBar.Value = 0
            PBar.Text = "User File"

            If OpenExcFile("PASSWD") Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing User Index File 1"
                lblMsg.Refresh()
                IndexExists("PASSWD")
                ' The CreateIndex calls start from a table whose regular indexes IndexExists has
                ' just dropped. Post and Close follow before UpDateIndDate, which reopens tTable
                ' on INDDATE.
                tTable.CreateIndex("LOGINID", "LOGINID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing User Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("USERNAME", "USERNAME", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("PASSWD")
                PBar.PerformStep()
            End If

            lblMsg.Text = "Packing Layouts File"
            lblMsg.Refresh()

            PBar.Step = 100
            PBar.Value = 0
            PBar.Text = "Grid Layout File"

            If OpenExcFile("GRLAYOUT") Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Grid Layout Index File 1"
                lblMsg.Refresh()
                IndexExists("GRLAYOUT")
                ' A composite key lists its columns separated by semicolons, leading sort column
                ' first, so rows order by USERID and then by GRIDNAME.
                tTable.CreateIndex("GRLAYOUT_USERGR", "USERID;GRIDNAME", False, False)
                tTable.Post()
                tTable.Close()
                PBar.PerformStep()
            End If

        End If

        ' Five indexes are built on RECEIPTS. RECEIPTS_CUSTPAY orders by customer, then TRANSDATE,
        ' TRANSNO and PAYTYPE, while RECEIPTS_TRANSDATE leads with the date and then the customer.
        If ChkReceipts.Checked Then

            lblMsg.Text = "Packing A/R Transactions Receipt File"
            lblMsg.Refresh()

            PBar.Step = 20
            PBar.Value = 0
            PBar.Text = "A/R Transactions Receipt"

            If OpenExcFile("RECEIPTS") Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/R Transactions Receipt Index File 1"
                lblMsg.Refresh()
                IndexExists("RECEIPTS")
                tTable.CreateIndex("RECEIPTS_CUSTID", "CUST_ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/R Transactions Receipt Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("RECEIPTS_CUSTPAY", "CUST_ID;TRANSDATE;TRANSNO;PAYTYPE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/R Transactions Receipt Index File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("RECEIPTS_PAYTYPE", "PAYTYPE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/R Transactions Receipt Index File 4"
                lblMsg.Refresh()
                tTable.CreateIndex("RECEIPTS_TRANSNO", "TRANSNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/R Transactions Receipt Index File 5"
                lblMsg.Refresh()
                tTable.CreateIndex("RECEIPTS_TRANSDATE", "TRANSDATE;CUST_ID", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("RECEIPTS")
                PBar.PerformStep()
            End If

        End If

        ' Four PerformStep calls of 25 take the bar from 0 to 100: one after opening, two between
        ' the three indexes and one after the stamp.
        If chkCustomer.Checked Then

            lblMsg.Text = "Packing Customer File"
            lblMsg.Refresh()

            PBar.Step = 25
            PBar.Value = 0
            PBar.Text = "Customer File"

            If OpenExcFile("CUSTOMER") Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Index File 1"
                lblMsg.Refresh()
                IndexExists("CUSTOMER")
                tTable.CreateIndex("CUSTOMER_COMPANY", "COMPANY", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("CUSTOMER_CUSTID", "CUST_ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Index File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("CUSTOMER_EMPID", "EMPCODE", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("CUSTOMER")
                PBar.PerformStep()
            End If

        End If

        ' No packing message is shown for this table or those after it, so lblMsg keeps the
        ' previous text until the first index step updates it.
        If ChkInvDet.Checked Then

            PBar.Step = 20
            PBar.Value = 0
            PBar.Text = "Invoice Detail"

            If OpenExcFile("INVDET") Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Detail Index File 1"
                lblMsg.Refresh()
                IndexExists("INVDET")
                tTable.CreateIndex("INVDET_DETID", "DETID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Detail Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("INVDET_DETTYPE", "DETTYPE;WORKDATE;INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Detail Index File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("INVDET_INVOICE", "INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Detail Index File 4"
                lblMsg.Refresh()
                tTable.CreateIndex("INVDET_DETDATE", "INVOICE;DETTYPE;WORKDATE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Detail Index File 5"
                lblMsg.Refresh()
                tTable.CreateIndex("INVDET_INVDATE", "INVOICE;WORKDATE", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("INVDET")
                PBar.PerformStep()
            End If

        End If

        ' Nine indexes are built on the invoice header. Five of them end in CUST_ID;INVOICE, so
        ' rows with equal leading keys come out ordered by customer and then by invoice.
        If ChkInvoice.Checked Then

            PBar.Step = 12
            PBar.Value = 0
            PBar.Text = "Invoice Header"

            If OpenExcFile("INVOICE") Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 1"
                lblMsg.Refresh()
                IndexExists("INVOICE")
                tTable.CreateIndex("INVOICE_COMPANY", "BNAME;CUST_ID;INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("INVOICE_CUSTDATE", "INVDATE;CUST_ID;INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("INVOICE_CUSTINV", "CUST_ID;INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 4"
                lblMsg.Refresh()
                tTable.CreateIndex("INVOICE_EMPCODE", "EMPCODE;INVDATE;INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 5"
                lblMsg.Refresh()
                tTable.CreateIndex("INVOICE_FROMBD", "BADDEBT;ASOFBD;CUST_ID;INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 6"
                lblMsg.Refresh()
                tTable.CreateIndex("INVOICE_INVOICE", "INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 7"
                lblMsg.Refresh()
                tTable.CreateIndex("INVOICE_PAIDBD", "BADDEBT;BDPAID;CUST_ID;INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 7"
                lblMsg.Refresh()
                tTable.CreateIndex("INVOICE_STATUS", "STATUS;CUST_ID;INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 8"
                lblMsg.Refresh()
                tTable.CreateIndex("INVOICE_PONUM", "PONUM;CUST_ID;INVOICE;INVDATE", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("INVOICE")
                PBar.PerformStep()
            End If

        End If

        ' Invoice notes get a single index on INVOICE, followed by the INDDATE stamp.
        If ChkInvNote.Checked Then

            PBar.Step = 100
            PBar.Value = 0
            PBar.Text = "Invoice Notes"

            If OpenExcFile("INVNOTE") Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Notes Index File 1"
                lblMsg.Refresh()
                IndexExists("INVNOTE")
                tTable.CreateIndex("INVNOTE_INVOICE", "INVOICE", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("INVNOTE")
                PBar.PerformStep()
            End If

        End If

        ' Three single-column indexes, on CUST_ID, TRANSNO and TRANSTYPE, followed by the stamp.
        If ChkOffSet.Checked Then

            PBar.Step = 33
            PBar.Value = 0
            PBar.Text = "Transactions Offset File"

            If OpenExcFile("OFFSET") Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Transactions Offset Index File 1"
                lblMsg.Refresh()
                IndexExists("OFFSET")
                tTable.CreateIndex("OFFSET_CUSTID", "CUST_ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Transactions Offset Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("OFFSET_TRANSNO", "TRANSNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Transactions Offset Index File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("OFFSET_TRANSTYPE", "TRANSTYPE", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("OFFSET")
                PBar.PerformStep()
            End If

        End If

        ' A single index on INVTYPE, then the stamp.
        If ChkInvType.Checked Then

            PBar.Step = 20
            PBar.Value = 0
            PBar.Text = "Invoice Detail Type"

            If OpenExcFile("INVTYPE") Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Detail Type Index File 1"
                lblMsg.Refresh()
                IndexExists("INVTYPE")
                tTable.CreateIndex("INVTYPE_INVTYPE", "INVTYPE", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("INVTYPE")
                PBar.PerformStep()
            End If

        End If

        ' A single index on PAYTYPE, then the stamp.
        If ChkPaytype.Checked Then

            PBar.Step = 100
            PBar.Value = 0
            PBar.Text = "Payment Type"

            If OpenExcFile("PAYTYPE") Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Payment Type Index File 1"
                lblMsg.Refresh()
                IndexExists("PAYTYPE")
                tTable.CreateIndex("PAYTYPE_PAYTYPE", "PAYTYPE", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("PAYTYPE")
                PBar.PerformStep()
            End If

        End If

        ' EMPLOYEE_LASTFIRST orders by last name and then first name. EMPLOYEE_EMPCODE covers
        ' EMPCODE, the column that CUSTOMER_EMPID indexes on CUSTOMER.
        If ChkEmployee.Checked Then

            PBar.Step = 50
            PBar.Value = 0
            PBar.Text = "Employee"

            If OpenExcFile("EMPLOYEE") Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Employee Index File 1"
                lblMsg.Refresh()
                IndexExists("EMPLOYEE")
                tTable.CreateIndex("EMPLOYEE_LASTFIRST", "LASTNAME;FIRSTNAME", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Salesman Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("EMPLOYEE_EMPCODE", "EMPCODE", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("EMPLOYEE")
                PBar.PerformStep()
            End If

        End If

        ' Six indexes are built on the transaction header. TRANS_TDATECUST orders by TRANSDATE,
        ' then CUST_ID, then INVOICE.
        If ChkTrans.Checked Then

            PBar.Step = 17
            PBar.Value = 0
            PBar.Text = "Transaction Header"

            If OpenExcFile("TRANS") Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Transactions Header Index File 1"
                lblMsg.Refresh()
                IndexExists("TRANS")
                tTable.CreateIndex("TRANS_CUSTID", "CUST_ID;INVOICE;TRANSTYPE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Transactions Header Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("TRANS_INVOICE", "INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Transactions Header Index File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("TRANS_PAYTYPE", "PAYTYPE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Transactions Header Index File 4"
                lblMsg.Refresh()
                tTable.CreateIndex("TRANS_TRANSNO", "TRANSNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Transactions Header Index File 5"
                lblMsg.Refresh()
                tTable.CreateIndex("TRANS_TRANSTYPE", "TRANSTYPE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Transactions Header Index File 6"
                lblMsg.Refresh()
                tTable.CreateIndex("TRANS_TDATECUST", "TRANSDATE;CUST_ID;INVOICE", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("TRANS")
                PBar.PerformStep()
            End If

        End If

        ' A single index on APCODE, the column PAYABLE_APCODE also leads with.
        If ChkApType.Checked Then

            PBar.Step = 50
            PBar.Value = 0
            PBar.Text = "Accounts Payable Type"

            If OpenExcFile("APTYPE") Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Type Index File 1"
                lblMsg.Refresh()
                IndexExists("APTYPE")
                tTable.CreateIndex("APTYPE_APCODE", "APCODE", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("APTYPE")
                PBar.PerformStep()
            End If

        End If

        ' Two indexes, by VENDOR code and by NAME, then the stamp.
        If ChkVendor.Checked Then

            PBar.Step = 50
            PBar.Value = 0
            PBar.Text = "A/P Vendor"

            If OpenExcFile("VENDOR") Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Vendor Index File 1"
                lblMsg.Refresh()
                IndexExists("VENDOR")
                tTable.CreateIndex("VENDOR_VENDOR", "VENDOR", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Vendor Inde Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("VENDOR_NAME", "NAME", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("VENDOR")
                PBar.PerformStep()
            End If

        End If

        ' This box covers three tables. PAYABLE is stamped in INDDATE, while PAYCASH and PAYDET
        ' are rebuilt but not stamped, so the form shows only PAYABLE's date and user.
        If ChkPayable.Checked Then

            PBar.Step = 20
            PBar.Value = 0
            PBar.Text = "A/P Payables"

            If OpenExcFile("PAYABLE") Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Index File 1"
                lblMsg.Refresh()
                IndexExists("PAYABLE")
                tTable.CreateIndex("PAYABLE_INVOICE", "INVOICENUM;VENDOR;INVDATE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("PAYABLE_VENDOR", "VENDOR;STATUS;INVOICENUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Index File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("PAYABLE_PAYID", "PAYID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Index File 4"
                lblMsg.Refresh()
                tTable.CreateIndex("PAYABLE_APCODE", "APCODE;INVDATE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Index File 5"
                lblMsg.Refresh()
                tTable.CreateIndex("PAYABLE_DUEDATE", "VENDOR;DUEDATE;STATUS", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("PAYABLE")
                PBar.PerformStep()
            End If

            ' PAYCASH keys on PAYTRANS, and PAYDET below also keys on PAYTRANS.
            PBar.Step = 25
            PBar.Value = 0
            PBar.Text = "A/P Payables Payment File"

            If OpenExcFile("PAYCASH") Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Payments Index File 1"
                lblMsg.Refresh()
                IndexExists("PAYCASH")
                tTable.CreateIndex("PAYCASH_PAYTRANS", "PAYTRANS", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Payment Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("PAYCASH_VENDOR", "VENDOR;PAYTRANS", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Payment File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("PAYCASH_PAYTYPE", "PAYTYPE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Payment File 4"
                lblMsg.Refresh()
                tTable.CreateIndex("PAYCASH_PAYDATE", "PAYDATE;VENDOR", False, False)
                tTable.Post()
                tTable.Close()
                PBar.PerformStep()
            End If

            PBar.Step = 33
            PBar.Value = 0
            PBar.Text = "A/P Payables Payment Detail File"

            If OpenExcFile("PAYDET") Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Payments Detail Index File 1"
                lblMsg.Refresh()
                IndexExists("PAYDET")
                tTable.CreateIndex("PAYDET_PAYTRANS", "PAYTRANS", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Payment Detail Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("PAYDET_PAYID", "PAYID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Payment Detail File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("PAYDET_INVOICE", "INVOICENUM", False, False)
                tTable.Post()
                tTable.Close()
                PBar.PerformStep()
            End If

        End If

        ' Every table has been closed by now. vDb is closed too, so PackDatabase below can open
        ' the file by its path.
        vDb.Close()

        ' Packing runs only in normal mode. Afterwards the engine's connection list is cleared,
        ' and a full blocking collection with pending finalizers is forced before completion is
        ' reported.
        If Not lIndexAllNow Then
            lblMsg.Text = "Packing Database - Please Wait...."
            lblMsg.Refresh()

            VistaDB.DDA.VistaDBEngine.Connections.OpenDDA.PackDatabase(iDataFilePath.ToString & iDataFileName.ToString, Nothing, False, Nothing)
            VistaDB.DDA.VistaDBEngine.Connections.Clear()

            GC.Collect(2, GCCollectionMode.Forced)
            GC.WaitForPendingFinalizers()
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        lblMsg.Text = "Re-Index Complete"
        lblMsg.Refresh()

        ' vDb is already closed, so this flag makes btnExit_Click and FormClosing skip closing it
        ' again.
        lClosed = True

        MsgBox("VSI - Very Simple Invoicing System Re-Index Files Complete", vbOKOnly, "Re-Index VSI - Very Simple Invoicing System Data Files")

        btnIndex.Enabled = True
        btnExit.Enabled = True

        ' In index-all mode the form leaves through btnExit_Click once the user dismisses the
        ' message box.
        If lIndexAllNow Then
            btnExit_Click(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Closes vDb unless lClosed is set, then sets DialogResult to OK, which closes a modally shown
    ''' form and raises FormClosing.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        If Not lClosed Then
            vDb.Close()
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub
End Class
