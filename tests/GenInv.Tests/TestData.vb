' SysVar holds one open data file and one user for the whole program, so tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A fresh data file for a test: a copy of the built NEWSET.VDB5 in a new temporary folder, opened
''' with DBFOpen.OpenAllDbf, and the SysVar user globals set as LoginForm sets them for ADMINSYS (then, as FrmMain does, LoadDefaults).
''' </summary>
Public Module TestData
    ''' <summary>Returns the folder of the new data file (without the trailing \ that iDataFilePath has).</summary>
    Public Function NewDataFile() As String
        If SysVar.VDatabase IsNot Nothing Then DBFOpen.CloseAllFiles()
        Dim folder = Path.Combine(Path.GetTempPath(), "GenInv" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim built = Path.GetDirectoryName(New Uri(GetType(TestData).Assembly.CodeBase).LocalPath)
        File.Copy(Path.Combine(built, "NEWSET.VDB5"), Path.Combine(folder, "NEWSET.VDB5"))
        SysVar.iDataFilePath = folder & "\"
        SysVar.iDataFileName = "NEWSET.VDB5"
        Assert.True(DBFOpen.OpenAllDbf(), "OpenAllDbf failed on " & folder)
        SysVar.iUserId = "ADMINSYS"
        SysVar.iUserName = "System Administrator"
        SysVar.iUserRight = "WWWWWWWWW"
        SysVar.iUserEmail = ""
        SysVar.iPassword = "ADMINSYS"
        SysVar.iLoginSuccess = True
        SysVar.iLicCode = ""
        SysFunc.LoadDefaults()
        Return folder
    End Function
End Module
