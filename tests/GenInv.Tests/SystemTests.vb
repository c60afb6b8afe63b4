Imports VistaDB
Imports VistaDB.DDA

''' <summary>Log-in, data-file choice, backup and the System screens, driven as a user would.</summary>
Public Class SystemTests
    Private Shared Function Sys(col As String) As Object
        ' First is called on every read, so each value comes from the first SYSVALUE row wherever
        ' the table was positioned before.
        SysVar.TSysValueTable.First()
        Return SysVar.TSysValueTable.Get(col).Value
    End Function

    ''' <summary>The last folder and file name in PATH.TXT, read the way FrmMain.GetDataPath reads them.</summary>
    Private Shared Function LastPath() As String
        Dim p As String = "", n As String = ""
        FileOpen(1, SysFunc.ReturnUserDataPath & "PATH.TXT", OpenMode.Input)
        Do While Not EOF(1)
            ' Two values are read per pass until the end of the file, so when PATH.TXT holds
            ' several pairs the last one is returned.
            Input(1, p) : Input(1, n)
        Loop
        FileClose(1)
        ' The folder is stored with its trailing backslash, so for example "folder\" and
        ' "NEWSET.VDB5" join into "folder\NEWSET.VDB5".
        Return p & n
    End Function

    Private Shared Function Login(id As String, pwd As String) As LoginForm
        Dim f = Shown(New LoginForm)
        f.txtUserId.Text = id
        f.txtPassword.Text = pwd
        f.btnLogin.PerformClick()
        Return f
    End Function

    ''' <summary>
    ''' Closes the tables as FrmMain does before start-up, then shows SelVdb on the last file. The
    ''' program copies its shipped data files from its own folder.
    ''' </summary>
    Private Shared Function StartUp() As SelVdb
        For Each f In {"NEWSET.VDB5", "BLANK.VDB5", "SAMPLE.VDB5"}
            ToProgramFolder(f)
        Next
        ' The tables are closed before SelVdb opens so a choice of file starts from nothing open,
        ' as it does in FrmMain.
        DBFOpen.CloseAllFiles()
        Dim s As New SelVdb(SysVar.iDataFilePath)
        s.Show()
        Return s
    End Function

    ''' <summary>Start-up with the choice ticked (drive fills the dialog it opens): SelVdb ends with OK and the chosen file opens.</summary>
    Private Shared Sub StartWith(choice As Func(Of SelVdb, CheckBox), Optional drive As Action(Of Form) = Nothing)
        ' drive stays Nothing when the chosen option opens no further dialog, as with ChkCurr and
        ' ChkSample.
        MsgBoxes.OnDialog = drive
        Dim s = StartUp()
        choice(s).Checked = True
        s.btnNext.PerformClick()
        Assert.Equal(DialogResult.OK, s.DialogResult)
        ' OpenAllDbf must succeed on the file the choice selected, which shows SelVdb left a
        ' usable path and name behind.
        Assert.True(DBFOpen.OpenAllDbf())
    End Sub

    <Fact>
    Public Sub LoginAsAdminsysAfterAWrongPassword()
        TestData.NewDataFile()
        MsgBoxes.Watch()
        ' Clearing the user fields first means the asserts below can only pass because of this
        ' log-in.
        SysVar.iUserId = "" : SysVar.iUserRight = "" : SysVar.iLoginSuccess = False
        Dim f = Login("adminsys", "WRONG")
        ' A wrong password must not end the dialog with OK, so the same form is reused for the
        ' second try.
        Assert.NotEqual(DialogResult.OK, f.DialogResult)
        Assert.Equal("Invalid User Id or Password", MsgBoxes.AllText())
        f.txtUserId.Text = "adminsys"
        ' The password is typed in lower case here, while the stored id comes back in capitals as
        ' ADMINSYS.
        f.txtPassword.Text = "adminsys"
        f.btnLogin.PerformClick()
        Assert.Equal(DialogResult.OK, f.DialogResult)
        Assert.Equal("ADMINSYS", SysVar.iUserId)
        ' Only the first character of the rights string is checked; for this user it is W.
        Assert.Equal("W", Left(SysVar.iUserRight, 1))
        Assert.True(SysVar.iLoginSuccess)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub LoginExitAndCloseBoxEndWithNo()
        TestData.NewDataFile()
        MsgBoxes.Watch()
        ' Leaving through the Exit button and closing the window must both give No, so callers can
        ' treat the two cases alike.
        MsgBoxes.OnDialog = Sub(f) CType(f, LoginForm).btnExit.PerformClick()
        Assert.Equal(DialogResult.No, New LoginForm().ShowDialog())
        MsgBoxes.Watch()
        MsgBoxes.OnDialog = Sub(f) f.Close()
        Assert.Equal(DialogResult.No, New LoginForm().ShowDialog())
    End Sub

    <Fact>
    Public Sub DataPathSelectsAnExistingFileAndRefusesAMissingOne()
        Dim folder = TestData.NewDataFile()
        ' Single spaces act as markers so the test can see whether a refused save changed the
        ' stored name.
        SysVar.iDataFilePath = " " : SysVar.iDataFileName = " "
        Dim f = Shown(New DataPath)
        f.txtPath.Text = folder
        f.txtFileName.Text = "NONE.VDB5"
        f.btnSave.PerformClick()
        Assert.Contains("Data File Does Not Exist", MsgBoxes.AllText())
        ' A missing file is refused without touching iDataFileName.
        Assert.Equal(" ", SysVar.iDataFileName)
        f.txtFileName.Text = "NEWSET.VDB5"
        f.btnSave.PerformClick()
        Assert.Equal(DialogResult.OK, f.DialogResult)
        ' The folder gains a trailing backslash when saved.
        Assert.Equal(folder & "\", SysVar.iDataFilePath)
        Assert.Equal("NEWSET.VDB5", SysVar.iDataFileName)
        ' Saving also writes the new choice to PATH.TXT, where LastPath finds it as the last pair.
        Assert.Equal(folder & "\NEWSET.VDB5", LastPath())
        f.Dispose()
    End Sub

    <Fact>
    Public Sub StartUpOpensTheLastFile()
        TestData.NewDataFile()
        StartWith(Function(s) s.ChkCurr)
    End Sub

    <Fact>
    Public Sub StartUpSelectsAnExistingFile()
        Dim folder = TestData.NewDataFile()
        File.Copy(folder & "/NEWSET.VDB5", folder & "/OTHER.VDB5")
        StartWith(Function(s) s.ChkExisting, Sub(f)
                                                 Dim d = CType(f, DataPath)
                                                 ' Only the file name is filled in; the test expects
                                                 ' the folder DataPath already shows to be the
                                                 ' current data folder.
                                                 d.txtFileName.Text = "OTHER.VDB5"
                                                 d.btnSave.PerformClick()
                                             End Sub)
        Assert.Equal("OTHER.VDB5", SysVar.iDataFileName)
    End Sub

    <Fact>
    Public Sub StartUpCreatesANewFile()
        Dim folder = TestData.NewDataFile()
        StartWith(Function(s) s.ChkNew, Sub(f)
                                            Dim d = CType(f, NewSet)
                                            d.txtPath.Text = folder
                                            ' The name is given without an extension; the LastPath
                                            ' assert below expects .VDB5 to be added.
                                            d.txtFileName.Text = "ACME"
                                            d.btnSave.PerformClick()
                                        End Sub)
        Assert.Equal(folder & "\ACME.VDB5", LastPath())
        ' The LOGINID key is written with trailing spaces after ADMINSYS; the new file must
        ' already hold that user.
        Assert.True(SysVar.TPassWdTable.Find("LOGINID:'ADMINSYS  '", "LOGINID", False, False))
    End Sub

    <Fact>
    Public Sub StartUpCopiesAndOpensTheSampleFile()
        TestData.NewDataFile()
        Dim sample = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "/VSIDATA/SAMPLE.VDB5"
        ' The sample is removed first so the assert after the start proves that the start copied
        ' it into VSIDATA.
        If File.Exists(sample) Then File.Delete(sample)
        StartWith(Function(s) s.ChkSample)
        Assert.True(File.Exists(sample))
        Assert.Equal("SAMPLE.VDB5", SysVar.iDataFileName)
    End Sub

    <Fact>
    Public Sub StartUpUpgradesAnOldVersionFile()
        Dim folder = TestData.NewDataFile()
        ' The tables are closed so the file can be copied and opened directly through VistaDB
        ' below.
        DBFOpen.CloseAllFiles()
        File.Copy(folder & "/NEWSET.VDB5", folder & "/OLD.VDB4")
        ' An older file is simulated by the .VDB4 extension and a SYSUPDATE of 0; the company name
        ' is changed so the test can check that the upgrade keeps data.
        Dim db = VistaDBEngine.Connections.OpenDDA().OpenDatabase(folder & "/OLD.VDB4", VistaDBDatabaseOpenMode.NonexclusiveReadWrite, Nothing)
        Dim t = db.OpenTable("SYSVALUE", False, False)
        t.First()
        t.PutInt64("SYSUPDATE", 0)
        t.PutString("Company", "OLD COMPANY")
        t.Post()
        t.Close()
        db.Close()
        SysVar.iDataFileName = "OLD.VDB4"
        MsgBoxes.Watch()
        ' ReIndex(True) indexes and closes itself.
        MsgBoxes.OnDialog = Sub(f)
                            End Sub
        Dim s = StartUp()
        s.ChkCurr.Checked = True
        s.btnNext.PerformClick()
        ' The upgrade leaves the dialog open on the new .VDB5 file; a second OK opens it.
        Assert.Equal(folder & "\OLD.VDB5", s.lblPath.Text)
        s.btnNext.PerformClick()
        Assert.Equal(DialogResult.OK, s.DialogResult)
        Assert.Equal("OLD.VDB5", SysVar.iDataFileName)
        Assert.True(DBFOpen.OpenAllDbf())
        ' SYSUPDATE must go from 0 to 1 after the upgrade.
        Assert.Equal(1L, CLng(Sys("SYSUPDATE")))
        Assert.Equal("OLD COMPANY", Sys("Company").ToString.Trim)
        Assert.True(SysVar.TPassWdTable.Find("LOGINID:'ADMINSYS  '", "LOGINID", False, False))
    End Sub

    <Fact>
    Public Sub BackupCopiesTheDataFileToAnExistingFolder()
        Dim folder = TestData.NewDataFile()
        ' The backup runs with the tables closed; OpenAllDbf at the end checks the file can still
        ' be opened afterwards.
        DBFOpen.CloseAllFiles()
        Dim f = Shown(New Backup)
        f.txtPath.Text = folder & "/none"
        f.btnSave.PerformClick()
        Assert.Contains("Folder Does Not Exist", MsgBoxes.AllText())
        Directory.CreateDirectory(folder & "/bak")
        f.txtPath.Text = folder & "/bak"
        f.btnSave.PerformClick()
        ' The copy's name is the data file's base name, an underscore, and today's date as year,
        ' month and day digits.
        Dim copy = folder & "/bak/NEWSET_" & Format(Now, "yyyyMMdd") & ".VDB5"
        ' Comparing all bytes checks that the backup is an exact copy.
        Assert.Equal(File.ReadAllBytes(folder & "/NEWSET.VDB5"), File.ReadAllBytes(copy))
        f.Dispose()
        Assert.True(DBFOpen.OpenAllDbf())
    End Sub

    <Fact>
    Public Sub CompanyProfileIsSavedAndNamesTheTitle()
        TestData.NewDataFile()
        Dim f = Shown(New SysValue)
        f.txtCompany.Text = "Acme Repairs"
        f.txtCity.Text = "Toronto"
        f.C1NDueDays.Value = 30
        f.chkArCopy.Checked = True
        ' Ticking chkCheqDate is expected to store the text DATE in the CheqFile column.
        f.chkCheqDate.Checked = True
        f.btnSave.PerformClick()
        ' The company name takes effect in iClientName at once, not only in the table.
        Assert.Equal("Acme Repairs", SysVar.iClientName)
        Assert.Equal("Toronto", Sys("City").ToString.Trim)
        Assert.Equal(30, SysFunc.ReturnDueDays())
        Assert.True(CBool(Sys("ArCopy")))
        Assert.Equal("DATE", Sys("CheqFile").ToString.Trim)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub EMailDefaultsAreSaved()
        TestData.NewDataFile()
        Dim f = Shown(New FrmSMTP)
        f.txtSMTPServer.Text = "smtp.example.com"
        f.txtSMTPUser.Text = "me"
        f.txtSMTPPass.Text = "secret"
        f.C1NSMTPPort.Value = 587
        f.chkSmtpSSL.Checked = True
        f.btnSave.PerformClick()
        Assert.Equal("smtp.example.com", Sys("SMTPServer").ToString.Trim)
        Assert.Equal("secret", Sys("SMTPPass").ToString.Trim)
        ' The port is stored as a number and read back with GetInt32Data rather than as text.
        Assert.Equal(587, DBFOpen.GetInt32Data(SysVar.TSysValueTable, "SMTPPort"))
        Assert.True(CBool(Sys("SmtpSSL")))
    End Sub

    <Fact>
    Public Sub LogoIsStoredAndWrittenToTheLogoFile()
        Dim folder = TestData.NewDataFile()
        Dim pic = folder & "/logo.bmp"
        ' An 8 by 4 bitmap with one red pixel gives a small file whose exact bytes can be compared
        ' after the copy.
        Using b As New Bitmap(8, 4)
            b.SetPixel(1, 1, Color.Red)
            b.Save(pic, Imaging.ImageFormat.Bmp)
        End Using
        ' The old logo file is deleted first, so the byte comparison proves the save wrote it
        ' again.
        File.Delete(SysFunc.ReturnUserDataPath & "Logo.Bmp")
        Dim f = Shown(New Logo)
        f.txtFile.Text = pic
        f.btnSave.PerformClick()
        f.Dispose()
        Assert.Equal(File.ReadAllBytes(pic), File.ReadAllBytes(SysFunc.ReturnUserDataPath & "Logo.Bmp"))
    End Sub

    <Fact>
    Public Sub LogoCannotBeSavedByAViewOnlyUser()
        TestData.NewDataFile()
        ' A rights string of V alone is enough for Logo to disable its save button.
        SysVar.iUserRight = "V"
        Dim f = Shown(New Logo)
        Assert.False(f.btnSave.Enabled)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub UserWithViewOnlyInvoiceRightsMayViewButNotWrite()
        TestData.NewDataFile()
        Dim f = Shown(New FrmUser)
        f.btnAdd.PerformClick()
        f.txtLoginId.Text = "clerk"
        f.txtUserName.Text = "Invoice Clerk"
        f.txtPassword.Text = "pass1"
        ' The retype differs from the password only in case, and the save is still expected to
        ' succeed.
        f.txtRetype.Text = "PASS1"
        ' cboRight is indexed from zero, hence INVOICE_MAINTENANCE - 1; choice 1 yields the V in
        ' third place of the expected string NNVNNNNNN.
        f.cboRight(SysVar.INVOICE_MAINTENANCE - 1).SelectedIndex = 1
        f.btnSave.PerformClick()
        f.Dispose()
        ' The id is typed in capitals and the password in the lower case it was saved with.
        Assert.Equal(DialogResult.OK, Login("CLERK", "pass1").DialogResult)
        Assert.Equal("NNVNNNNNN", SysVar.iUserRight)
        ' ScrAccess(3, "W") is refused with a message because screen 3 holds V, while "WV" accepts
        ' view rights and passes.
        Assert.False(SysFunc.ScrAccess(3, "W"))
        Assert.Equal("View / Read Access Only", MsgBoxes.AllText())
        Assert.True(SysFunc.ScrAccess(3, "WV"))
    End Sub

    <Fact>
    Public Sub LoggedInUserCannotBeDeleted()
        TestData.NewDataFile()
        Dim f = Shown(New FrmUser)
        ' Row 0 holds the logged-in ADMINSYS, the only user in a new data file.
        f.DbGUser.Row = 0
        f.btnDel.PerformClick()
        f.Dispose()
        Assert.Equal("Cannot Delete the User Logged In!", MsgBoxes.AllText())
        Assert.True(SysVar.TPassWdTable.Find("LOGINID:'ADMINSYS  '", "LOGINID", False, False))
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramAndTheDataFile()
        Dim folder = TestData.NewDataFile()
        Dim f = Shown(New AboutBox)
        Assert.Equal("GenInv", f.lblTitle.Text)
        Assert.Equal("Data File: " & folder & "\NEWSET.VDB5", f.lblDataFile.Text)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub TipsWindowCanBeSwitchedOff()
        TestData.NewDataFile()
        SysVar.TSysValueTable.First()
        ' OpenHelp is set to True first so the dialog must open ticked before the test unticks it.
        SetCols(SysVar.TSysValueTable, {"OpenHelp", True})
        MsgBoxes.Watch()
        MsgBoxes.OnDialog = Sub(f)
                                Dim d = CType(f, FrmSetup)
                                Assert.True(d.chkOpenHelp.Checked)
                                d.chkOpenHelp.Checked = False
                                d.btnExit.PerformClick()
                            End Sub
        Dim s As New FrmSetup
        s.ShowDialog()
        ' Leaving FrmSetup through Exit still stores the unticked box.
        Assert.False(CBool(Sys("OpenHelp")))
    End Sub
End Class
