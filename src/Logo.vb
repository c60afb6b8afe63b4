Imports System.IO

Public Class Logo

    ''' <summary>
    ''' Shows an image file without keeping it locked, the way PrLetterH loads Logo.Bmp.
    ''' </summary>
    Private Sub ShowImage(ByVal cFile As String)
        ' A missing or empty file leaves the picture as it was.
        If File.Exists(cFile) = False OrElse New FileInfo(cFile).Length = 0 Then Exit Sub
        Dim FsLImage As New FileStream(cFile, FileMode.Open, FileAccess.Read)
        ' The image is copied into a new Bitmap so the stream can be closed while the picture
        ' stays shown.
        PBox.Image = New Bitmap(Image.FromStream(FsLImage))
        FsLImage.Close()
    End Sub

    Private Sub Logo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.txtFile, "Enter the Image File of the Company Logo, or Browse for it")
        ToolTip.SetToolTip(Me.btnBrowse, "Select the Image File of the Company Logo")
        ToolTip.SetToolTip(Me.btnSave, "Save the Image Selected as the Company Logo")
        ToolTip.SetToolTip(Me.btnExit, "Close and Exit Company Logo Screen")
        ' The logo file is first written out from the stored logo, then shown; ReturnUserDataPath
        ' must end with a path separator for the name to join.
        SysFunc.LoadSysLogoFile()
        ShowImage(ReturnUserDataPath.ToString & "Logo.Bmp")
        ' View-only users may look at the logo but not replace it.
        Me.btnSave.Enabled = SysFunc.ChkAccess(1, "W")
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        With OfDialog
            ' The pattern also accepts *.jpeg, which the label does not name.
            .Filter = "Image Files (*.bmp;*.jpg;*.png;*.gif)|*.bmp;*.jpg;*.jpeg;*.png;*.gif"
            .Title = "Select Company Logo"
            If .ShowDialog(Me) = DialogResult.OK Then
                ' Save uses this path, whether browsed or typed.
                Me.txtFile.Text = .FileName
                ShowImage(.FileName)
            End If
        End With
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stores the picked file in SYSVALUE.CompLogo, then LoadSysLogoFile writes it out again as
    ''' the logo file that invoices, statements and letters print.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If File.Exists(Me.txtFile.Text.ToString.Trim) = False Then
            MsgBox("Image File Does Not Exist!  Please Select an Image File", MsgBoxStyle.Critical, "Company Logo")
            Exit Sub
        End If
        ' The logo lives on the first SYSVALUE row; if it cannot be locked, nothing is saved.
        TSysValueTable.First()
        If LockRecord(TSysValueTable, "System Logo Record") Then
            TSysValueTable.PutFromFile("CompLogo", Me.txtFile.Text.ToString.Trim)
            TSysValueTable.Post()
            TSysValueTable.Unlock(TSysValueTable.CurrentRow.RowId)
            ' Rewrites the logo file from the posted row, so the new logo is used from now on.
            SysFunc.LoadSysLogoFile()
            MsgBox("Company Logo Saved", MsgBoxStyle.Information, "Company Logo")
        End If
    End Sub

End Class
