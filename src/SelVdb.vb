' Lets the user choose which company data file the invoicing system will use: the last used file,
' an existing file picked in another dialog, a new set, or a bundled sample. The choice is kept in
' the shared iDataFilePath and iDataFileName values, which the steps below read and rewrite. An
' older file whose name ends in 4 is first switched or copied to the matching name ending in 5.
' CreateTransferXML then exports the 19 tables listed in aFile to XML and copies in BLANK.VDB5,
' and ImportToNewStruXML loads that XML into the blank copy, puts it in place of the data file and
' stamps SYSVALUE.SYSUPDATE. The nUpdate field carries that stamp between the calls, so export
' must run before import, and paths are joined by plain concatenation, so the folder value is
' expected to end in a backslash.
Imports System.IO
Imports VistaDB
Imports VistaDB.Diagnostic
Imports VistaDB.DDA
Imports VistaDB.Provider
Public Class SelVdb
  Private cDataPath As String
  ''' <summary>
  ''' Fills slots 1 to 19 of aFile with the table names that CreateTransferXML and
  ''' ImportToNewStruXML both add to the XML transfer list; both loops run 1 To 19, so a table added
  ''' here also needs the array bound and both loop limits raised.
  ''' </summary>
  Private Sub LoadDBFileList()
    'first item is not to be used. This is to mimic the VDBTABLE list where there is an empty string
    aFile(1) = "APTYPE"
    aFile(2) = "CUSTOMER"
    aFile(3) = "EMPLOYEE"
    aFile(4) = "GRLAYOUT"
    aFile(5) = "INDDATE"
    aFile(6) = "INVDET"
    aFile(7) = "INVNOTE"
    aFile(8) = "INVOICE"
    aFile(9) = "INVTYPE"
    aFile(10) = "OFFSET"
    aFile(11) = "PASSWD"
    aFile(12) = "PAYCASH"
    aFile(13) = "PAYDET"
    aFile(14) = "PAYTYPE"
    aFile(15) = "RECEIPTS"
    aFile(16) = "SYSVALUE"
    aFile(17) = "TRANS"
    aFile(18) = "VENDOR"
    aFile(19) = "PAYABLE"
  End Sub
  ''' <summary>
  ''' Bound 19 gives indexes 0 to 19; slot 0 stays Nothing and the transfer loops never read it.
  ''' </summary>
  Private aFile(19) As String
  ''' <summary>
  ''' Upgrade stamp: CreateTransferXML reads it from SYSVALUE.SYSUPDATE (0 when the column is
  ''' absent) and sets it to 1 when it starts an export; UpdateSysValDefaults later writes it into
  ''' the rebuilt file, after which CreateTransferXML returns False at once for that file.
  ''' </summary>
  Private nUpdate As Integer
  Private Sub SelVdb_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    cDataPath = Nothing
    GC.Collect()

  End Sub
  ''' <summary>
  ''' ChkCurr is enabled only when a path is known, so whenever that option can be chosen, lblPath
  ''' holds a real path plus name for the File.Exists check in btnNext.
  ''' </summary>
  Private Sub SelVdb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    LoadDBFileList()
    ToolTip.SetToolTip(btnNext, "Check your Selection and proceed to open or create company data file")
    ToolTip.SetToolTip(btnExit, "Close and Exit VSI - Very Simple Invoicing System")
    ToolTip.SetToolTip(ChkSample, "Check to Open a Sample Data file to learn how the system works.")
    'Read settings collection for last used data file
    lblPath.Text = ""
    If iDataFilePath.ToString.Trim.Length > 0 Then
      lblPath.Text = iDataFilePath.ToString.Trim + iDataFileName.ToString.Trim
    End If
    If lblPath.Text.ToString.Trim().ToString.Length > 0 Then
      ChkCurr.Enabled = True
    Else
      ChkCurr.Enabled = False
      lblPath.Text = "No data files. Please create new company file"
    End If
    Cursor.Current = Cursors.Default

  End Sub
  Public Sub New()

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

  End Sub
  ''' <summary>
  ''' Chains to the designer constructor first so the controls exist; passing Nothing fails on
  ''' cPath.ToString.
  ''' </summary>
  Friend Sub New(ByVal cPath As String)
    Me.New()
    cDataPath = cPath.ToString
  End Sub
  ''' <summary>
  ''' Setting DialogResult on a form shown with ShowDialog closes it, so the caller sees No.
  ''' </summary>
  Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
    Me.DialogResult = Windows.Forms.DialogResult.No
  End Sub
  ''' <summary>
  ''' At most one check box is ticked, so at most one branch does work. bVal ends True only when
  ''' that option succeeded, and the form closes with OK. Cancelling the file or new-set dialog, or
  ''' ticking nothing, ends in No, which closes the form. A missing current file, or a name ending
  ''' in 4, exits early and leaves the form open.
  ''' </summary>
  Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
    Dim bVal As Boolean
    bVal = False
    If ChkExisting.Checked Then
      Dim cDB As New DataPath
      If cDB.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
        bVal = True
        ' A name ending in 4 is switched to an existing 5 copy, or copied and upgraded when none
        ' exists. Either way bVal is reset, so the form stays open showing the new name in lblPath
        ' and the user confirms with Next again.
        If iDataFileName.ToString.Trim.EndsWith("4") = True Then
          If ChangePathFile() = False Then
            ChangeDBFNAme()
          End If
          bVal = False
        End If
        ' Runs for every opened file. When SYSUPDATE is already 1, for example right after
        ' ChangeDBFNAme upgraded it, the export returns False and no import happens.
        If CreateTransferXML() = True Then
          ImportToNewStruXML()
        End If
        If bVal = False Then
          Exit Sub
        End If
      End If
    End If
    If ChkNew.Checked Then
      Dim cST As New NewSet
      If cST.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
        bVal = True
      End If
    End If
    If ChkCurr.Checked Then
      If File.Exists(lblPath.Text.ToString.Trim.ToString) Then
        bVal = True
        If iDataFileName.ToString.Trim.EndsWith("4") = True Then
          If ChangePathFile() = False Then
            ChangeDBFNAme()
          End If
          bVal = False
        End If
        If CreateTransferXML() = True Then
          ImportToNewStruXML()
        End If
      End If
      If bVal = False Then
        Exit Sub
      End If
    End If
    ' bVal is set before the call, and the result of GetSampleFile is not checked.
    If ChkSample.Checked Then
      bVal = True
      GetSampleFile()
    End If

    If bVal Then
      Me.DialogResult = Windows.Forms.DialogResult.OK
    Else
      Me.DialogResult = Windows.Forms.DialogResult.No
    End If
  End Sub
  ''' <summary>
  ''' Each of the four CheckedChanged handlers clears the other three only when its own box becomes
  ''' checked, so the unchecks it triggers do not cascade back.
  ''' </summary>
  Private Sub ChkExisting_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkExisting.CheckedChanged
    If ChkExisting.Checked Then
      ChkNew.Checked = False
      ChkCurr.Checked = False
      ChkSample.Checked = False
    End If
  End Sub
  Private Sub ChkNew_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkNew.CheckedChanged
    If ChkNew.Checked Then
      ChkExisting.Checked = False
      ChkCurr.Checked = False
      ChkSample.Checked = False
    End If
  End Sub

  Private Sub ChkCurr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCurr.CheckedChanged
    If ChkCurr.Checked Then
      ChkExisting.Checked = False
      ChkNew.Checked = False
      ChkSample.Checked = False
    End If
  End Sub
  ''' <summary>
  ''' Copies SAMPLE.VDB5 from the program folder into VSIDATA under the user's documents, creating
  ''' the folder when needed. An existing copy is kept, so changes made to the sample survive.
  ''' Either way the shared path (with a trailing backslash) and name point at that copy before the
  ''' upgrade check runs.
  ''' </summary>
  Private Function GetSampleFile() As Boolean
    Dim sDataFolder As String
    'sample data file goes into the VSIDATA folder of the user's documents
    sDataFolder = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
    sDataFolder = sDataFolder.ToString.Trim + "\VSIDATA"
    If IO.Directory.Exists(sDataFolder.ToString) = True Then
      If File.Exists(sDataFolder.ToString + "\" + "SAMPLE.VDB5") = False Then
        File.Copy(Application.StartupPath + "\" + "SAMPLE.VDB5", sDataFolder.ToString + "\" + "SAMPLE.VDB5")
        iDataFilePath = sDataFolder.ToString + "\"
        iDataFileName = "SAMPLE.VDB5"
      Else
        iDataFilePath = sDataFolder.ToString + "\"
        iDataFileName = "SAMPLE.VDB5"
      End If
    Else
      IO.Directory.CreateDirectory(sDataFolder.ToString)
      File.Copy(Application.StartupPath + "\" + "SAMPLE.VDB5", sDataFolder.ToString + "\" + "SAMPLE.VDB5")
      iDataFilePath = sDataFolder.ToString + "\"
      iDataFileName = "SAMPLE.VDB5"
    End If

    If CreateTransferXML() = True Then
      ImportToNewStruXML()
    End If
    sDataFolder = Nothing
    Return True
  End Function
  ''' <summary>
  ''' Replaces the last character of the file name with 5, so INVOICE.VDB4 becomes INVOICE.VDB5.
  ''' Only if that file already exists in the same folder does it become the current file, written
  ''' to both PATH.TXT and DataFile.TXT in the user data folder and shown in lblPath. Otherwise it
  ''' returns False and changes nothing. An empty name makes Mid fail with a negative length.
  ''' </summary>
  Private Function ChangePathFile() As Boolean
    Dim sPath As String = ""
    Dim sName As String = ""
    Dim bRet As Boolean = False
    Dim cPath As String = SysFunc.ReturnUserDataPath.ToString.Trim

    '==Change Path and name to file with different DB extension
    sPath = iDataFilePath.ToString.Trim
    sName = iDataFileName.ToString.Trim
    sName = Mid(sName.ToString, 1, sName.ToString.Length - 1)  '==Remove whatever is the last digit - make sure that its only one digit extension
    sName = sName.ToString + "5"

    '
    'Check if file exists with new extension 
    '
    If File.Exists((sPath.ToString.Trim + sName.ToString.Trim).ToString.Trim) = True Then
      iDataFilePath = sPath.ToString.Trim
      iDataFileName = sName.ToString.Trim
      ' File number 1 is reused for both settings files, so each must be closed before the next
      ' FileOpen.
      FileOpen(1, cPath.ToString + "PATH.TXT", OpenMode.Output)
      Write(1, iDataFilePath.ToString)
      Write(1, iDataFileName.ToString)
      FileClose(1)
      FileOpen(1, cPath.ToString + "DataFile.TXT", OpenMode.Output)
      Write(1, iDataFilePath.ToString)
      Write(1, iDataFileName.ToString)
      FileClose(1)
      If iDataFilePath.ToString.Trim.Length > 0 Then
        lblPath.Text = iDataFilePath.ToString.Trim + iDataFileName.ToString.Trim
      End If
      bRet = True
    End If
    sPath = Nothing
    sName = Nothing
    cPath = Nothing
    GC.Collect()
    Return bRet
  End Function
  ''' <summary>
  ''' Upgrades a version-4 file when no 5 copy exists. It backs up the original to BACKINV.VDB4 in
  ''' the same folder and copies it to the name ending in 5, leaving the original file in place. It
  ''' then makes that copy current in both settings files, packs it, runs the XML export and import,
  ''' and reindexes.
  ''' </summary>
  Private Sub ChangeDBFNAme()
    MsgBox("Please Log all users out of VSI - Very Simple Invoicing System", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "System Data File Upgrade")
    Cursor.Current = Cursors.WaitCursor
    Dim sPath As String = ""
    Dim sName As String = ""
    Dim sFile As String = ""
    Dim cPath As String = SysFunc.ReturnUserDataPath.ToString.Trim
    Dim frmST As New frmStatus
    frmST.Show("Upgrading Data File.... Please wait.....")
    sPath = iDataFilePath.ToString.Trim
    sName = iDataFileName.ToString.Trim
    Dim sSFile As String = sPath.ToString.Trim + sName.ToString.Trim
    '=========================================================
    '==Backup the current file
    If File.Exists(sPath.ToString.Trim + "\" + "BACKINV.VDB4") Then
      ' File.Copy does not overwrite, so an earlier backup is removed first.
      File.Delete(sPath.ToString.Trim + "\" + "BACKINV.VDB4")
    End If
    File.Copy(sSFile.ToString.Trim, sPath.ToString + "BACKINV.VDB4")
    '=========================================================
    '==Change name to file with the new extension
    sName = Mid(sName.ToString, 1, sName.ToString.Length - 1)  '==Remove whatever is the last digit
    sName = sName.ToString + "5"
    sFile = sPath.ToString.Trim + sName.ToString.Trim
    File.Copy(sSFile.ToString.Trim, sFile.ToString.Trim)
    iDataFilePath = sPath.ToString.Trim
    iDataFileName = sName.ToString.Trim
    FileOpen(1, cPath.ToString + "PATH.TXT", OpenMode.Output)
    Write(1, iDataFilePath.ToString)
    Write(1, iDataFileName.ToString)
    FileClose(1)
    FileOpen(1, cPath.ToString + "DataFile.TXT", OpenMode.Output)
    Write(1, iDataFilePath.ToString)
    Write(1, iDataFileName.ToString)
    FileClose(1)
    '
    '==Pack Data File After Change of Name 
    '
    VistaDBEngine.Connections.OpenDDA().PackDatabase(iDataFilePath.ToString + iDataFileName.ToString, Nothing, False, Nothing)
    VistaDBEngine.Connections.Clear()
    GC.Collect(2, GCCollectionMode.Forced)
    GC.WaitForPendingFinalizers()
    '
    '==Export Data as XML to load into the new structure
    '
    If CreateTransferXML() = True Then
      ImportToNewStruXML()
    End If
    ' The reindex dialog runs whatever it returns; its result only decides whether the cursor is
    ' reset here.
    Dim objR As New ReIndex(True)
    If objR.ShowDialog(Me) = DialogResult.OK Then
      Cursor.Current = Cursors.Default
    End If
    objR.Dispose()
    Application.DoEvents()
    If iDataFilePath.ToString.Trim.Length > 0 Then
      lblPath.Text = iDataFilePath.ToString.Trim + iDataFileName.ToString.Trim
    End If
    frmST.Dispose()
    frmST = Nothing
    sFile = Nothing
    sPath = Nothing
    sName = Nothing
    cPath = Nothing
    GC.Collect()
    Cursor.Current = Cursors.Default
  End Sub

  ''' <summary>
  ''' Shows each SYSVALUE column name in its own message box, starting at index 1 so column 0 is
  ''' skipped.
  ''' </summary>
  Private Sub CheckForDataFileUpdate(ByVal vDB As IVistaDBDatabase)
    Dim sTSchema As IVistaDBTableSchema

    sTSchema = vDB.TableSchema("SYSVALUE")   'Just check one major table.... instead of all tables
    Dim nCount As Integer = sTSchema.ColumnCount
    Dim I As Integer = 1     '==Ignore the recno column

    For I = 1 To nCount
      MsgBox(sTSchema(I).Name.ToString)
    Next
  End Sub
  ''' <summary>
  ''' Returns True only after writing the XML export and copying BLANK.VDB5 into the data folder,
  ''' which is what ImportToNewStruXML needs next. A file already stamped 1, a failed open or a
  ''' failed export returns False. The XML name is the data file name up to its first dot plus .XML,
  ''' so INVOICE.VDB5 gives INVOICE.XML, and a name without a dot just gets .XML appended.
  ''' </summary>
  Private Function CreateTransferXML() As Boolean
    Dim bRetVal As Boolean = True
    Dim sPName As String = iDataFileName.ToString()
    Dim objDB As IVistaDBDatabase = Nothing
    Dim frmST As frmStatus = Nothing
    Dim nPos As Integer = 0
    'change name of xml file to remove extension
    '=================================================================================================================================
    nPos = InStr(sPName.ToString(), ".")
    If nPos > 0 Then
      sPName = Mid(sPName.ToString, 1, nPos - 1) + ".XML"
    Else
      sPName = sPName.ToString + ".XML"
    End If

    Try
      objDB = VistaDBEngine.Connections.OpenDDA.OpenDatabase(iDataFilePath.ToString + iDataFileName.ToString, VistaDBDatabaseOpenMode.NonexclusiveReadWrite, Nothing)
      Dim oTable As IVistaDBTable = objDB.OpenTable("SYSVALUE", False, False)
      ' An empty SYSVALUE gets one blank row, so First and the SYSUPDATE read have a row to work
      ' on.
      If oTable.RowCount = 0 Then
        oTable.Insert()
        oTable.Post()
      End If
      oTable.First()
      '================================
      'Check if Upgrade has been carried out
      Dim bFieldFound As Boolean = False
      ' Column names are compared trimmed and in upper case; a file without a SYSUPDATE column
      ' counts as not upgraded (nUpdate 0).
      Dim oSchema As IVistaDBTableSchema = objDB.TableSchema("SYSVALUE")
      nPos = oSchema.ColumnCount - 1
      Dim nCol As Integer = 1
      For nCol = 0 To nPos
        If oSchema(nCol).Name.ToString.Trim.ToUpper = "SYSUPDATE" Then
          bFieldFound = True
        End If
      Next
      If bFieldFound Then
        nUpdate = CInt(DBFOpen.GetInt64Data(oTable, "SYSUpdate"))
      Else
        nUpdate = 0
      End If
      bFieldFound = False
      oSchema = Nothing
      ' Already upgraded: a leftover BLANK.VDB5 is removed, and Exit Try skips the export, so the
      ' function ends with False and makes no new blank copy.
      If nUpdate = 1 Then
        If File.Exists(iDataFilePath.ToString + "BLANK.VDB5") = True Then
          File.Delete(iDataFilePath.ToString + "BLANK.VDB5")
        End If
        oTable.Close()
        objDB.Close()
        oTable.Dispose()
        bRetVal = False
        CreateTransferXML = bRetVal
        bRetVal = False
        Exit Try
      End If


      '================================
      nUpdate = 1
      ' nUpdate now holds 1 for UpdateSysValDefaults. The shared-mode handle is closed so the file
      ' can be reopened exclusively, keeping other users out during the export.
      oTable.Close()
      oTable.Dispose()
      objDB.Close()
      System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
      frmST = New frmStatus
      frmST.Show("Upgrading Data File.... Please wait.....")
      Try
        objDB = VistaDBEngine.Connections.OpenDDA.OpenDatabase(iDataFilePath.ToString + iDataFileName.ToString, VistaDBDatabaseOpenMode.ExclusiveReadWrite, Nothing)
      Catch ex As VistaDBException
        ' The message for error 117 tells the user the file is open elsewhere, and the function
        ' returns False at once; any other VistaDB error is rethrown to the outer handler.
        If ex.ErrorId = 117 Then
          MsgBox("CANNOT Open Database in Exclusive Mode. Data file open by another user.  Please log all the users out of the VSI - Simple Invoicing System before proceeding.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "System Data File Access")
          System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
          frmST.Dispose()
          frmST = Nothing
          Return False
        End If
        Throw
      End Try
      ' The transfer list is rebuilt from aFile slots 1 to 19, then ExportXml writes those tables,
      ' in All mode, to the XML file beside the data file.
      objDB.ClearXmlTransferList()
      For nPos = 1 To 19
        objDB.AddToXmlTransferList(aFile(nPos).ToString)
      Next
      objDB.ExportXml(iDataFilePath.ToString + sPName.ToString, VistaDBXmlWriteMode.All)
      objDB.Close()
      objDB.Dispose()
      '=================================================================================================================================
      frmST.Dispose()
      frmST = Nothing
      System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    Catch ex As VistaDBException
      bRetVal = False
      If objDB IsNot Nothing Then
        objDB.Dispose()
      End If
      If frmST IsNot Nothing Then
        frmST.Dispose()
        frmST = Nothing
      End If
      System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
      MsgBox("CANNOT Open Database. Database locked by Another User. " + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "System Data File Access")
    End Try
    objDB = Nothing
    ' The data folder must not already hold BLANK.VDB5, because File.Copy does not overwrite; the
    ' stamped branch above and ImportToNewStruXML both delete it.
    If bRetVal Then
      File.Copy(Application.StartupPath + "\BLANK.VDB5", iDataFilePath.ToString + "BLANK.VDB5")
    End If
    GC.Collect(2, GCCollectionMode.Forced)
    VistaDBConnection.ClearAllPools()
    GC.WaitForPendingFinalizers()
    Application.DoEvents()
    sPName = Nothing
    CreateTransferXML = bRetVal
    bRetVal = False
  End Function
  ''' <summary>
  ''' Loads the XML from CreateTransferXML into the BLANK.VDB5 copy, then replaces the current data
  ''' file with the filled blank, so the data takes the blank file's table layout. It then deletes
  ''' the blank, reindexes and stamps SYSUPDATE through UpdateSysValDefaults. If opening or
  ''' importing fails, the data file is untouched and the blank copy is removed.
  ''' </summary>
  Private Sub ImportToNewStruXML()
    '*********************************************************
    '***********Copy from existing data file********************
    '*********************************************************
    Dim sPName As String = iDataFileName.ToString()
    Dim objDB As IVistaDBDatabase = Nothing
    Dim nPos As Integer = 0
    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
    Dim frmST As New frmStatus
    frmST.Show("Upgrading Data File.... Please wait.....")
    ' Must produce the same XML name as CreateTransferXML, or the import reads the wrong file.
    nPos = InStr(sPName.ToString(), ".")
    If nPos > 0 Then
      sPName = Mid(sPName.ToString, 1, nPos - 1) + ".XML"
    Else
      sPName = sPName.ToString + ".XML"
    End If
    Try
      objDB = VistaDBEngine.Connections.OpenDDA.OpenDatabase(iDataFilePath.ToString + "BLANK.VDB5", VistaDBDatabaseOpenMode.NonexclusiveReadWrite, Nothing)
      objDB.ClearXmlTransferList()
      For nPos = 1 To 19
        objDB.AddToXmlTransferList(aFile(nPos).ToString)
      Next
      objDB.ImportXml(iDataFilePath.ToString + sPName.ToString, VistaDBXmlReadMode.All, True)
      objDB.Close()
    Catch ex As VistaDBException
      MsgBox("CANNOT Open Database. Database locked by Another User." + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "System Data File Access")
      If objDB IsNot Nothing Then
        objDB.Dispose()
      End If
      If File.Exists(iDataFilePath.ToString + "BLANK.VDB5") = True Then
        File.Delete(iDataFilePath.ToString + "BLANK.VDB5")
      End If
      frmST.Dispose()
      frmST = Nothing
      Cursor.Current = Cursors.Default
      Exit Sub
    End Try
    objDB = Nothing
    sPName = Nothing

    ' The old file is deleted before the copy because File.Copy does not overwrite; until the copy
    ' finishes, the data exists only in BLANK.VDB5 and the XML file.
    If File.Exists(iDataFilePath.ToString.Trim + iDataFileName.ToString) = True Then
      File.Delete(iDataFilePath.ToString.Trim + iDataFileName.ToString)
    End If

    File.Copy(iDataFilePath.ToString + "BLANK.VDB5", iDataFilePath.ToString + iDataFileName.ToString)
    File.Delete(iDataFilePath.ToString.Trim + "BLANK.VDB5")
    GC.Collect(2, GCCollectionMode.Forced)
    GC.WaitForPendingFinalizers()
    Application.DoEvents()
    VistaDBConnection.ClearAllPools()

    Dim objR As New ReIndex(True)
    If objR.ShowDialog(Me) = DialogResult.OK Then
      Cursor.Current = Cursors.Default
    End If
    objR.Dispose()

    ' Runs last so the stamp lands in the rebuilt file; nUpdate still holds 1 from
    ' CreateTransferXML.
    UpdateSysValDefaults()
    frmST.Dispose()
    frmST = Nothing
    Cursor.Current = Cursors.Default
  End Sub
  ''' <summary>
  ''' Writes nUpdate into SYSUPDATE on the first SYSVALUE row, adding a row when the table is empty.
  ''' The write happens only when DBFOpen.LockRecord returns True; otherwise the file stays
  ''' unstamped, and the next CreateTransferXML call exports and rebuilds it again.
  ''' </summary>
  Private Sub UpdateSysValDefaults()
    Dim objDB As IVistaDBDatabase
    Dim objT As IVistaDBTable
    objDB = VistaDBEngine.Connections.OpenDDA.OpenDatabase(iDataFilePath.ToString + iDataFileName.ToString, VistaDBDatabaseOpenMode.NonexclusiveReadWrite, Nothing)
    objT = objDB.OpenTable("SYSVALUE", False, False)
    If objT.RowCount = 0 Then
      objT.Insert()
      objT.Post()
    End If
    objT.First()

    If DBFOpen.LockRecord(objT, "Systems File Record") = True Then
      objT.PutInt64("SYSUPDATE", nUpdate)
      objT.Post()
      ' The lock is released by row id only after the change is posted.
      objT.Unlock(objT.CurrentRow.RowId)
    End If
    objT.Close()
    objT.Dispose()
    objDB.Close()
  End Sub
  ''' <summary>
  ''' Each GotFocus handler puts help text for its option in lblMsg; Refresh repaints it at once
  ''' instead of waiting for the message loop.
  ''' </summary>
  Private Sub ChkCurr_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkCurr.GotFocus
    lblMsg.Text = "Data file you accessed last time you logged on to VSI System. This is the last data file that was opened and closed on this computer by VSI. Check to Open this data file again."
    lblMsg.Refresh()
  End Sub

  Private Sub ChkExisting_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkExisting.GotFocus
    lblMsg.Text = "Open a data file that was previously created and saved. Please make sure you have read and write access to this folder and data file.  System will open a screen where you can search for the data file or enter path and name of the data file."
    lblMsg.Refresh()
  End Sub

  Private Sub ChkNew_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkNew.GotFocus
    lblMsg.Text = "This option lets you create a new set of data file. A blank data file that will require you to enter all the information required to produce a Invoice. User, Customer, Table, System defaults, Tax rates, Logo, Detail type and payments types."
    lblMsg.Refresh()
  End Sub

  ''' <summary>
  ''' Same exclusivity rule as the other three boxes.
  ''' </summary>
  Private Sub ChkSample_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkSample.CheckedChanged
    If ChkSample.Checked Then
      ChkExisting.Checked = False
      ChkNew.Checked = False
      ChkCurr.Checked = False
    End If
  End Sub
End Class
