Imports System.Reflection
Imports C1.C1Preview
Imports C1.Win.C1TrueDBGrid

' SysVar holds one open data file and one user for the whole program, so tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A fresh data file for a test: a copy of the built NEWSET.VDB5 in a new temporary folder, opened
''' with DBFOpen.OpenAllDbf, and the SysVar user globals set as LoginForm sets them for ADMINSYS (then, as FrmMain does, LoadDefaults).
''' The helpers below it are shared by the test classes.
''' </summary>
Public Module TestData
    ''' <summary>Returns the folder of the new data file (without the trailing \ that iDataFilePath has).</summary>
    Public Function NewDataFile() As String
        If SysVar.VDatabase IsNot Nothing Then DBFOpen.CloseAllFiles()
        Dim folder = Path.Combine(Path.GetTempPath(), "GenInv" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        File.Copy(Built("NEWSET.VDB5"), Path.Combine(folder, "NEWSET.VDB5"))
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

    ''' <summary>A file that the build puts beside the tests (and the program).</summary>
    Public Function Built(name As String) As String
        Return Path.Combine(Path.GetDirectoryName(New Uri(GetType(TestData).Assembly.CodeBase).LocalPath), name)
    End Function

    ''' <summary>Copies a built file to the program's own folder, which under the test runner is the runner's.</summary>
    Public Sub ToProgramFolder(name As String)
        File.Copy(Built(name), Path.Combine(Application.StartupPath, name), True)
    End Sub

    ''' <summary>Stores a small company logo in SYSVALUE (the screens and reports write it out as Logo.Bmp); SYSVALUE stays on its row.</summary>
    Public Sub StoreLogo()
        Dim bmp = Path.GetTempFileName()
        Call New Bitmap(40, 20).Save(bmp, Imaging.ImageFormat.Bmp)
        TSysValueTable.First()
        TSysValueTable.PutFromFile("CompLogo", bmp)
    End Sub

    ''' <summary>Shows the form, with MsgBoxes watching for the windows it opens.</summary>
    Public Function Shown(Of T As Form)(f As T) As T
        MsgBoxes.Watch()
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Adds a row of (column, value) pairs; the value's type picks the Put call.</summary>
    Public Sub AddRow(t As VistaDB.DDA.IVistaDBTable, ParamArray cols As Object())
        t.Insert()
        SetCols(t, cols)
    End Sub

    ''' <summary>Puts (column, value) pairs into the current row and posts it.</summary>
    Public Sub SetCols(t As VistaDB.DDA.IVistaDBTable, cols As Object())
        For i = 0 To cols.Length - 1 Step 2
            Dim v = cols(i + 1)
            If TypeOf v Is String Then
                t.PutString(cols(i), v)
            ElseIf TypeOf v Is Date Then
                t.PutDateTime(cols(i), v)
            ElseIf TypeOf v Is Boolean Then
                t.PutBoolean(cols(i), v)
            ElseIf TypeOf v Is Long Then
                t.PutInt64(cols(i), v)
            Else
                t.PutDouble(cols(i), v)
            End If
        Next
        t.Post()
    End Sub

    ''' <summary>Locks the row that the key finds, as another user would, through a second handle on the data file; closing the handle releases it.</summary>
    Public Function LockedElsewhere(table As String, index As String, key As String) As VistaDB.DDA.IVistaDBDatabase
        Dim other = VistaDB.DDA.VistaDBEngine.Connections.OpenDDA().OpenDatabase(SysVar.iDataFilePath & SysVar.iDataFileName, VistaDB.VistaDBDatabaseOpenMode.NonexclusiveReadWrite, Nothing)
        Dim t = other.OpenTable(table, False, False)
        Assert.True(t.Find(key, index, False, False))
        t.Lock(t.CurrentRow.RowId)
        Return other
    End Function

    ''' <summary>A code as the program looks it up: padded to 20 and quoted.</summary>
    Public Function Key(code As String) As String
        Return SysFunc.PrepareStr(SysFunc.FillInSpace(code, 20))
    End Function

    ''' <summary>The first column of the grid's rows, in order.</summary>
    Public Function Codes(g As C1TrueDBGrid) As List(Of String)
        Return Enumerable.Range(0, g.Splits(0).Rows.Count).Select(Function(i) g(i, 0).ToString.Trim).ToList()
    End Function

    ''' <summary>Types a value into a grid cell as a user would, so the grid's checks run.</summary>
    Public Sub TypeInto(grid As C1TrueDBGrid, row As Integer, col As Integer, text As String)
        Dim g = grid.Controls.OfType(Of DataGridView).First()
        g.CurrentCell = g(col, row)
        g.BeginEdit(True)
        g.EditingControl.Text = text
        g.EndEdit()
    End Sub

    ''' <summary>Raises an event through its On... method, as the user's mouse would.</summary>
    Public Sub Raise(c As Object, name As String, e As EventArgs)
        c.GetType.GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ''' <summary>A click on a tool strip item as the strip reports it (ItemClicked), which PerformClick does not raise under Mono.</summary>
    Public Sub UserClick(item As ToolStripItem)
        Raise(item.Owner, "OnItemClicked", New ToolStripItemClickedEventArgs(item))
    End Sub

    ''' <summary>The text of a PDF file, through pdftotext (-layout unless told otherwise).</summary>
    Public Function PdfText(file As String, Optional how As String = "-layout") As String
        Return Output("pdftotext", how & " """ & file & """ -")
    End Function

    ''' <summary>What a command prints.</summary>
    Private Function Output(command As String, args As String) As String
        Using p = Process.Start(New ProcessStartInfo(command, args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Return p.StandardOutput.ReadToEnd()
        End Using
    End Function

    ''' <summary>Runs the click and returns the text (through a PDF export) and the page count of the preview it opens;
    ''' any other dialog on the way is given to other, or closed with OK.</summary>
    Public Function Preview(click As Action, Optional other As Action(Of Form) = Nothing) As (Text As String, Pages As Integer)
        Dim r = ("", 0)
        MsgBoxes.OnDialog = Sub(d As Form)
                                Dim pv = TryCast(d, PreviewNew)
                                If pv Is Nothing AndAlso other IsNot Nothing Then
                                    other(d)
                                    Return
                                End If
                                If pv IsNot Nothing Then r = (PreviewText(pv), pv.C1PInv.PreviewPane.Controls.Count)
                                d.DialogResult = DialogResult.OK
                            End Sub
        click()
        Return r
    End Function

    ''' <summary>Runs the click, which prints to the default printer (the CUPS PDF queue), answering the print dialog with OK,
    ''' and returns the text of the PDFs that have come into ~/PDF once the queue is empty again.</summary>
    Public Function Printed(click As Action) As String
        Dim folder = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Directory.CreateDirectory(folder)
        Dim before As String() = {}
        ' Waits (a minute at most) for an empty queue and, when asked, a new file.
        Dim wait = Sub(newFile As Boolean)
                       For i = 1 To 240
                           If Output("lpstat", "-o") = "" AndAlso (Not newFile OrElse Directory.GetFiles(folder).Except(before).Any()) Then Return
                           Threading.Thread.Sleep(250)
                       Next
                   End Sub
        wait(False)
        before = Directory.GetFiles(folder)
        MsgBoxes.OnDialog = Sub(d As Form) d.DialogResult = DialogResult.OK
        click()
        wait(True)
        Return String.Join("", Directory.GetFiles(folder).Except(before).OrderBy(Function(f) File.GetLastWriteTime(f)).Select(Function(f) PdfText(f)))
    End Function

    ''' <summary>The text of the document a preview dialog shows, through a PDF export.</summary>
    Public Function PreviewText(d As Form) As String
        Dim file = Path.GetTempFileName()
        CType(CType(d, PreviewNew).C1PInv.Document, C1PrintDocument).Export(file, False)
        Return PdfText(file)
    End Function
End Module
