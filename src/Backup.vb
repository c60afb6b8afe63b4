Imports System.IO

Public Class Backup

    ''' <summary>
    ''' Turns Enter into Tab so the user can step through the fields with Enter; marking the key
    ''' handled stops it from also being processed as a plain Enter.
    ''' </summary>
    Private Sub Backup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub Backup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.btnBrowse, "Search and browse for the Folder where the backup is to be stored")
        ToolTip.SetToolTip(Me.btnSave, "Copy the Company Data File to the Folder Selected")
        ToolTip.SetToolTip(Me.btnExit, "Exit Backup without copying")
        ToolTip.SetToolTip(Me.txtPath, "Enter Path - Drive and Folder where the backup is to be stored")
        ' Folder and name are joined directly, so iDataFilePath is expected to end in a backslash,
        ' as DataPath's save leaves it.
        Me.lblFile.Text = SysVar.iDataFilePath.ToString.Trim & SysVar.iDataFileName.ToString.Trim
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        With FDialog
            .ShowNewFolderButton = True
            .Description = "Select Folder where the Backup is to be stored"
            If .ShowDialog(Me) = DialogResult.OK Then
                Me.txtPath.Text = .SelectedPath.ToString.Trim
            End If
        End With
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' No closes the modal dialog and tells the caller that nothing was copied.
        Me.DialogResult = System.Windows.Forms.DialogResult.No
    End Sub

    ''' <summary>
    ''' The tables are closed while this runs, so the data file is copied as it is, under its own
    ''' name with the date added, e.g. INVOICE_20100105.VDB5.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim cPath As String = Me.txtPath.Text.ToString.Trim
        Dim cName As String = SysVar.iDataFileName.ToString.Trim
        ' A blank path is rejected before the name is built; otherwise the copy would land under a
        ' path made only of the file name.
        If cPath.Length = 0 OrElse Directory.Exists(cPath) = False Then
            MsgBox("Folder Does Not Exist!  Please Select an Existing Folder", MsgBoxStyle.Critical, "Backup Data File")
            Exit Sub
        End If
        ' The backslash makes the file name join as a child of the folder, so "D:\Backup" becomes
        ' "D:\Backup\".
        If cPath.EndsWith("\") = False Then cPath = cPath + "\"
        ' The name is the data file's stem, an underscore, today's date as yyyyMMdd, and then the
        ' original extension. A second backup on the same day therefore gets the same name, which
        ' is why the overwrite question follows.
        cPath = cPath + Path.GetFileNameWithoutExtension(cName) + "_" + Format(Now, "yyyyMMdd") + Path.GetExtension(cName)
        ' AndAlso asks the question only when the target exists, and any answer other than Yes
        ' leaves the old backup untouched.
        If File.Exists(cPath) AndAlso MsgBox("Backup File " & cPath & " Already Exists. Overwrite?", MsgBoxStyle.YesNo, "Backup Data File") <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        ' Overwrite is passed as True because the user has already agreed to replace an existing
        ' file.
        File.Copy(SysVar.iDataFilePath.ToString.Trim + cName, cPath, True)
        MsgBox("Data File Backed up to " & cPath, MsgBoxStyle.Information, "Backup Data File")
        ' OK closes the dialog and tells the caller the copy was made.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
