Imports System.IO

Public Class DataPath

    ''' <summary>
    ''' Enter is turned into Tab so Enter moves to the next field instead of acting on the form.
    ''' </summary>
    Private Sub DataPath_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub DataPath_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.btnBrowse, "Search and browse for the Company Data File")
        ToolTip.SetToolTip(Me.btnSave, "Open the Data File Selected")
        ToolTip.SetToolTip(Me.btnExit, "Exit Data File Selection without changes")
        ToolTip.SetToolTip(Me.txtPath, "Enter Path - Drive and Folder where the Data file is stored. e.g C:\Repair")
        ToolTip.SetToolTip(Me.txtFileName, "Enter Data File Name. e.g INVOICE.VDB5")
        ' The boxes start with the data file currently in use, so Save without changes keeps the
        ' same file.
        Me.txtPath.Text = SysVar.iDataFilePath.ToString.Trim
        Me.txtFileName.Text = SysVar.iDataFileName.ToString.Trim
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        With OfDialog
            ' Only .VDB5 and .VDB4 files are offered in the dialog.
            .Filter = "Company Data Files (*.VDB5;*.VDB4)|*.VDB5;*.VDB4"
            .Title = "Select Company Data File"
            If .ShowDialog(Me) = DialogResult.OK Then
                ' The chosen full path is split into folder and file name. GetDirectoryName
                ' returns the folder without a trailing backslash, which Save adds.
                Me.txtPath.Text = Path.GetDirectoryName(.FileName)
                Me.txtFileName.Text = Path.GetFileName(.FileName)
            End If
        End With
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.No
    End Sub

    ''' <summary>
    ''' Saves the choice the way NewSet does: the folder (ending in a backslash) and the name in
    ''' SysVar, and both in PATH.TXT and DataFile.TXT. The tables are closed while this runs.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim cPath As String = Me.txtPath.Text.ToString.Trim
        Dim cName As String = Me.txtFileName.Text.ToString.Trim
        ' The backslash is added before the existence test so that folder and name form a full
        ' path: "C:\Repair" with "INVOICE.VDB5" gives "C:\Repair\INVOICE.VDB5".
        If cPath.EndsWith("\") = False Then cPath = cPath + "\"
        ' A blank name is rejected on its own, so only an existing file can become the data file,
        ' and a bad entry changes nothing.
        If cName.Length = 0 OrElse File.Exists(cPath + cName) = False Then
            MsgBox("Data File Does Not Exist!  Please Select an Existing Data File", MsgBoxStyle.Critical, "Set System Data File Path")
            Exit Sub
        End If
        ' SysVar is updated first, then both text files are written with the same two values.
        SysVar.iDataFilePath = cPath
        SysVar.iDataFileName = cName
        Dim cSysPath As String = ReturnUserDataPath.ToString
        ' OpenMode.Output replaces each file. Write stores each string in quotes with a comma
        ' between them, and file number 1 is closed before it is used again for the second file.
        FileOpen(1, cSysPath + "PATH.TXT", OpenMode.Output)
        Write(1, cPath)
        Write(1, cName)
        FileClose(1)
        FileOpen(1, cSysPath + "DataFile.TXT", OpenMode.Output)
        Write(1, cPath)
        Write(1, cName)
        FileClose(1)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
