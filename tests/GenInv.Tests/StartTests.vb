''' <summary>The program's start (FrmMain as the start code runs it) and every menu entry of FrmMain.</summary>
Public Class StartTests
    ''' <summary>Drives the data-file dialog T with choose, then logs in as adminsys; other dialogs are
    ''' closed with No. The names of the dialogs go into seen.</summary>
    Private Shared Function LogInAfter(Of T As Form)(seen As List(Of String), choose As Action(Of T)) As Action(Of Form)
        ' The returned handler records each form's type name before acting on it, so a test can
        ' compare the whole order of dialogs; a form of type T goes to choose, a LoginForm is
        ' filled in and submitted, and any other form is ended with No.
        Return Sub(f)
                   seen.Add(f.GetType.Name)
                   If TypeOf f Is T Then
                       choose(DirectCast(f, T))
                   ElseIf TypeOf f Is LoginForm Then
                       Dim l = DirectCast(f, LoginForm)
                       l.txtUserId.Text = "adminsys"
                       ' The password is typed in capitals here, while
                       ' LoginAsAdminsysAfterAWrongPassword succeeds with lower case, so both
                       ' spellings are expected to log in.
                       l.txtPassword.Text = "ADMINSYS"
                       l.btnLogin.PerformClick()
                   Else
                       ' Setting DialogResult ends a modal dialog without pressing any of its
                       ' buttons; this is how the FrmSetup that follows the log-in gets dismissed.
                       f.DialogResult = DialogResult.No
                   End If
               End Sub
    End Function

    <Fact>
    Public Sub StartOpensTheLastDataFileLogsInAndShowsCompanyAndUser()
        ' A folder named after a new GUID keeps repeated or parallel runs from sharing the copied
        ' data file.
        Dim folder = Path.Combine(Path.GetTempPath(), "GenInv" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        File.Copy(Built("SAMPLE.VDB5"), Path.Combine(folder, "SAMPLE.VDB5"))
        ' Write stores the folder and the file name as two separate values, which LastPath in
        ' SystemTests reads back with Input; this makes SAMPLE.VDB5 the last data file when the
        ' start runs.
        FileOpen(1, SysFunc.ReturnUserDataPath() & "PATH.TXT", OpenMode.Output)
        ' The folder needs its trailing backslash because the two parts are later joined by plain
        ' concatenation, as LastPath's p & n shows.
        Write(1, folder & "\", "SAMPLE.VDB5")
        FileClose(1)
        ' Closing tables left open by an earlier test and clearing iLoginSuccess keep this start
        ' from reusing an earlier file or log-in.
        If SysVar.VDatabase IsNot Nothing Then DBFOpen.CloseAllFiles()
        SysVar.iLoginSuccess = False
        MsgBoxes.Watch()
        Dim seen As New List(Of String)
        MsgBoxes.OnDialog = LogInAfter(Of SelVdb)(seen, Sub(d) d.btnNext.PerformClick())
        Dim main As New FrmMain
        ' Show runs FrmMain's Load, so the whole chain of start dialogs happens inside this call
        ' and seen is complete when it returns.
        main.Show()
        ' Exactly three dialogs are expected, in this order; an extra or missing one fails the
        ' test.
        Assert.Equal({"SelVdb", "LoginForm", "FrmSetup"}, seen.ToArray())
        ' The failure message carries both the title and the user name, so a mismatch shows what
        ' each actually held.
        Assert.True(main.Text.Contains("Sample Company") AndAlso main.Text.Contains(SysVar.iUserName), main.Text & "|" & SysVar.iUserName)
        Assert.NotEqual("", SysVar.iUserName.Trim())
        Assert.False(main.GMSystemUpGrade.Visible)
        main.GMFileExit.PerformClick()
    End Sub

    <Fact>
    Public Sub ExitOnTheDataFileChoiceEndsTheStartWithoutAnError()
        If SysVar.VDatabase IsNot Nothing Then DBFOpen.CloseAllFiles()
        SysVar.iLoginSuccess = False
        Dim seen As New List(Of String)
        ' err is set on the program's thread and read only after Join, which ensures the write
        ' happens before the read.
        Dim err As Exception = Nothing
        ' The start as the program runs it, on a thread of its own, whose message loop Application.Exit
        ' ends; an error in Load reaches the thread's exception handler.
        Dim caught As Threading.ThreadExceptionEventHandler = Sub(s, e) err = e.Exception
        ' A thread of its own is needed because Application.Run blocks until its message loop
        ' ends, and Windows Forms needs a single-threaded apartment, set below before Start.
        Dim t As New Threading.Thread(Sub()
                                          ' The handler must be attached before Application.Run so
                                          ' an exception from FrmMain's Load lands in err instead
                                          ' of the default error dialog.
                                          AddHandler Application.ThreadException, caught
                                          MsgBoxes.Watch()
                                          MsgBoxes.OnDialog = Sub(f)
                                                                  seen.Add(f.GetType.Name)
                                                                  ' The cast throws for any dialog other than SelVdb,
                                                                  ' so a second dialog during start-up also shows up
                                                                  ' as an error.
                                                                  DirectCast(f, SelVdb).btnExit.PerformClick()
                                                              End Sub
                                          Application.Run(New FrmMain)
                                          RemoveHandler Application.ThreadException, caught
                                      End Sub)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.Start()
        ' The 60-second limit keeps a start that never ends from hanging the run; Join returns
        ' False in that case.
        Assert.True(t.Join(60000), "the program did not end")
        Assert.Equal({"SelVdb"}, seen.ToArray())
        ' err?.ToString is Nothing when no error was caught, otherwise the full exception text
        ' serves as the failure message.
        Assert.True(err Is Nothing, err?.ToString)
    End Sub

    ''' <summary>Entries that check no rights, or that manage the data file itself.</summary>
    Private Shared ReadOnly Unchecked As String() = {"GMFileOpenExisting", "GMFileCreateNew", "GMFileReIndex",
        "GMFileBackup", "GMFileExit", "GMReportsTableMiscLetterhead", "GMReportsTableMiscFaxCover",
        "GMSystemChangPassword", "GMSystemGridSet", "GMSystemLicense", "GMSystemAbout", "GMSystemUpGrade", "GMHelp"}

    Private Shared Function Entries(main As FrmMain) As List(Of ToolStripItem)
        Dim all As New List(Of ToolStripItem)
        Dim walk As Action(Of ToolStripItemCollection) =
            Sub(items)
                For Each i As ToolStripItem In items
                    Dim m = TryCast(i, ToolStripMenuItem)
                    If m Is Nothing Then Continue For
                    ' A parent item is walked into rather than added, so only leaf entries are
                    ' collected; Unchecked is applied to menu leaves only, and non-menu items such
                    ' as separators were skipped above.
                    If m.DropDownItems.Count > 0 Then walk(m.DropDownItems) Else If Not Unchecked.Contains(m.Name) Then all.Add(m)
                Next
            End Sub
        walk(main.MainMenu.Items)
        ' Toolbar buttons skip the Unchecked filter; TSMenuExit is the only one left out.
        all.AddRange(main.TSMenu.Items.OfType(Of ToolStripButton).Where(Function(b) b.Name <> "TSMenuExit"))
        Return all
    End Function

    ''' <summary>Clicks an entry and returns the forms it opened (modal ones are closed with No).</summary>
    Private Shared Function Click(entry As ToolStripItem) As List(Of String)
        ' The list of open forms is copied before the click so that the forms the click opened can
        ' be found as the difference afterwards.
        Dim before = Application.OpenForms.Cast(Of Form).ToList()
        Dim got As New List(Of String)
        MsgBoxes.OnDialog = Sub(f)
                                got.Add(f.GetType.Name)
                                f.DialogResult = DialogResult.No
                            End Sub
        If TypeOf entry Is ToolStripButton Then
            UserClick(entry)
        Else
            entry.PerformClick()
        End If
        ' ToList is taken before the loop because closing a form changes Application.OpenForms
        ' while it would still be enumerated.
        For Each f In Application.OpenForms.Cast(Of Form).Except(before).ToList()
            got.Add(f.GetType.Name)
            ' Each new form is closed so the next entry's snapshot starts from the same set of
            ' open forms.
            f.Close()
        Next
        Return got
    End Function

    <Fact>
    Public Sub EveryMenuEntryOpensItsFormWithFullRightsAndIsRefusedWithout()
        TestData.NewDataFile()
        MsgBoxes.Watch()
        Dim main As New FrmMain
        Dim items = Entries(main)
        ' The lower bound of 45 catches a menu walk that silently finds too few entries.
        Assert.True(items.Count >= 45, items.Count.ToString)
        For Each entry In items
            Assert.True(Click(entry).Count > 0, entry.Name & " opened nothing")
        Next
        Assert.DoesNotContain("Access Denied", MsgBoxes.AllText())
        ' Nine N characters remove every right; each character holds the right for one screen, as
        ' the rights string "NNVNNNNNN" in SystemTests shows.
        SysVar.iUserRight = "NNNNNNNNN"
        For Each entry In items
            ' Texts is cleared for each entry so the Access Denied check applies to that entry
            ' alone.
            MsgBoxes.Texts.Clear()
            Assert.True(Click(entry).Count = 0, entry.Name & " opened a form without rights")
            Assert.Contains("Access Denied", MsgBoxes.AllText())
        Next
        main.Dispose()
    End Sub
    <Fact>
    Public Sub FileMenuCompactsBacksUpAndSwitchesToAnotherDataFileWithANewLogIn()
        Dim folder = TestData.NewDataFile()
        ' A stored balance of 999 disagrees with the single TRANS invoice of 80, so the balance
        ' assert below can only pass if compacting recomputed it.
        AddRow(TCustomerTable, "Cust_Id", "ACME", "Balance", 999.0)
        AddRow(TTransTable, "Cust_Id", "ACME", "TransType", "I", "Total", 80.0)
        MsgBoxes.Watch()
        Dim main As New FrmMain
        ' Compact: the indexes are rebuilt and every customer balance is worked out again from TRANS.
        Dim err = ""
        MsgBoxes.OnDialog = Sub(f)
                                ' An exception from btnIndex is kept in err and checked after the
                                ' click, so a failure reports the full exception text.
                                Try
                                    DirectCast(f, ReIndex).btnIndex.PerformClick()
                                Catch ex As Exception
                                    err = ex.ToString()
                                End Try
                                ' The ReIndex form is closed with OK only if indexing left it on
                                ' screen.
                                If f.Visible Then f.DialogResult = DialogResult.OK
                            End Sub
        main.GMFileReIndex.PerformClick()
        Assert.True(err = "", err)
        ' Find puts the table on the ACME row, which GetDoubleData then reads.
        Assert.True(TCustomerTable.Find("CUST_ID:" & Key("ACME"), "CUSTOMER_CUSTID", False, False))
        Assert.Equal(80, DBFOpen.GetDoubleData(TCustomerTable, "Balance"))
        ' Backup: a copy of the open data file in the folder the user gives.
        Dim target = Path.Combine(folder, "Backups")
        Directory.CreateDirectory(target)
        MsgBoxes.OnDialog = Sub(f)
                                DirectCast(f, Backup).txtPath.Text = target
                                DirectCast(f, Backup).btnSave.PerformClick()
                            End Sub
        main.GMFileBackup.PerformClick()
        ' Exactly one backup must appear, named after the data file with a suffix added
        ' (BackupCopiesTheDataFileToAnExistingFolder shows the suffix is the current date).
        Assert.Single(Directory.GetFiles(target, "NEWSET_*.VDB5"))
        ' After the backup the original file must still be open, with its rows findable.
        Assert.True(SysVar.TCustomerTable IsNot Nothing AndAlso TCustomerTable.Find("CUST_ID:" & Key("ACME"), "CUSTOMER_CUSTID", False, False))
        ' Open an existing file: another file means a new log-in, and the title follows.
        File.Copy(Built("SAMPLE.VDB5"), Path.Combine(folder, "SAMPLE.VDB5"))
        Dim seen As New List(Of String)
        MsgBoxes.OnDialog = LogInAfter(Of DataPath)(seen, Sub(d)
                                                                d.txtPath.Text = folder
                                                                d.txtFileName.Text = "SAMPLE.VDB5"
                                                                d.btnSave.PerformClick()
                                                            End Sub)
        main.GMFileOpenExisting.PerformClick()
        ' Choosing another file brings back the log-in and FrmSetup, in the same order as at
        ' start-up.
        Assert.Equal({"DataPath", "LoginForm", "FrmSetup"}, seen.ToArray())
        Assert.Equal("SAMPLE.VDB5", SysVar.iDataFileName)
        Assert.Contains("Sample Company", main.Text)
        main.Dispose()
    End Sub
End Class
