' Lets the user choose a folder and a name for a new data file, then creates it by copying the
' NEWSET.VDB5 template from the application's startup folder. On load, GetDataPath reads PATH.TXT
' from the user's system folder to prefill the path box. The two Validating handlers check the
' folder and the name as the user leaves each box. Save repeats those checks and records the
' chosen folder and name in SysVar and in both PATH.TXT and DataFile.TXT. The lOkay flag is shared
' state: a successful name check sets it, and Save then skips its own name check.
Imports System.Windows.Forms
Imports System.IO
Imports VistaDB

Public Class NewSet

    ''' <summary>
    ''' Folder shown on load; may be a stored path or the Personal\VSIDATA fallback.
    ''' </summary>
    Dim cDataPath As String
    ''' <summary>
    ''' The user's system folder, always ending in a backslash; PATH.TXT and DataFile.TXT are read
    ''' from and written to it.
    ''' </summary>
    Dim cSysPath As String
    Dim cVdbFile As String
    ''' <summary>
    ''' True once CheckVdbName has passed for the current entries; CheckVdbName resets it to False
    ''' at the start of every check.
    ''' </summary>
    Dim lOkay As Boolean

    ''' <summary>
    ''' Returns the data folder, without a trailing backslash, for a system folder such as
    ''' "C:\Users\A\" that ends in a backslash. With no PATH.TXT it returns "C:\Users\A\Data".
    ''' </summary>
    Private Function GetDataPath(ByVal cPath As String) As String
        Dim retvalue As String

        ' This local hides the field of the same name, so the field is not changed here.
        Dim cDataPath As String = ""
        retvalue = cDataPath.ToString
        Me.cVdbFile = " "

        cDataPath = cPath.ToString.Trim
        If cDataPath.ToString.EndsWith("\") = True Then
            cDataPath = cPath.ToString.Trim + "Data"
        Else
            cDataPath = cPath.ToString.Trim + "\Data"
        End If
        Try
            If File.Exists(cPath + "PATH.TXT") Then
                FileOpen(1, cPath + "PATH.TXT", OpenMode.Input)
                ' PATH.TXT holds pairs of folder and file name. If there are several pairs, the
                ' last one read wins.
                Do While Not EOF(1)
                    Input(1, cDataPath)
                    Input(1, cVdbFile)
                Loop
                FileClose(1)
                cDataPath = cDataPath.ToString.Trim
            End If
            ' Strips one trailing backslash: "D:\Repair\" becomes "D:\Repair".
            If cDataPath.ToString.EndsWith("\") Then
                cDataPath = Mid(cDataPath.ToString, 1, cDataPath.ToString.Length - 1)
            End If

            ' The path box is filled here only for a folder that exists, but the path is returned
            ' either way.
            If Directory.Exists(cDataPath.ToString) Then
                Me.txtPath.Text = cDataPath.ToString
            End If
        Catch ex As Exception
            ' Closes file 1 so a failed read does not leave it open for the writes in
            ' btnSave_Click.
            FileClose(1)
            MsgBox("Cannot Find System Data File Path:" + ex.ToString, MsgBoxStyle.Critical, "Set Data File Path")
        End Try
        retvalue = cDataPath.ToString
        Return retvalue
    End Function

    Private Sub NewSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cPath As String = ReturnUserDataPath.ToString
        Dim cSysPath As String = ""

        ToolTip.SetToolTip(Me.btnBrowse, "Search and browse for the Folder where data files will be stored")
        ToolTip.SetToolTip(Me.btnSave, "Save the Data File Path Selected")
        ToolTip.SetToolTip(Me.btnExit, "Exit Data File Selection without saving")
        ToolTip.SetToolTip(Me.txtPath, "Enter Path - Drive and Folder where the Data file is to be stored. e.g C:\Repair")
        ToolTip.SetToolTip(Me.txtFileName, "Enter Data File Name. e.g Invoice")

        cPath = cPath.ToString.Trim
        Me.cSysPath = cPath.ToString
        ' Adds a backslash so the file names joined to cSysPath form proper paths.
        If Me.cSysPath.ToString.EndsWith("\") = False Then
            Me.cSysPath = cPath.ToString + "\"
        End If

        cSysPath = GetDataPath(Me.cSysPath.ToString)

        ' If GetDataPath gives back a blank path, a VSIDATA folder under the user's Personal
        ' folder is proposed instead.
        If cSysPath.ToString.Trim.Length = 0 Then
            Me.cDataPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            Me.cDataPath = Me.cDataPath.ToString.Trim + "\VSIDATA"
        Else
            Me.cDataPath = cSysPath.ToString
        End If
        Me.txtPath.Text = Me.cDataPath.ToString

        Me.txtFileName.Text = "Invoice"

        ' Forces Save to check the name again, since the prefilled "Invoice" has not been checked
        ' yet.
        Me.lOkay = False

    End Sub

    Private Sub ShowFolders()
        Try
            With FDialog
                ' Reset clears the settings left from any earlier browse before new ones are
                ' applied.
                .Reset()
                .RootFolder = Environment.SpecialFolder.MyComputer
                .ShowNewFolderButton = True
                .Description = "Select Folder where New Data Files are to be created"
                If .ShowDialog(Me) = DialogResult.OK Then
                    Me.txtPath.Text = .SelectedPath.ToString.Trim
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text)
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Setting DialogResult closes the modal form, and the caller receives No.
        Me.DialogResult = System.Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ShowFolders()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim cPath As String
        Dim cVdbName As String
        Dim cFullName As String

        ' A name already checked by txtFileName_Validating is not checked again.
        If Me.lOkay = False Then
            If CheckVdbName() = False Then
                MsgBox("Cannot Save Data File Name and / or Folder Name.  Error in Selection or entry of either name!", MsgBoxStyle.Critical, "Folder and File Name Validation")
                Exit Sub
            End If
        End If

        cPath = Me.txtPath.Text.ToString.Trim
        ' On Windows versions above 5, saving to the root of drive C is refused.
        If Environment.OSVersion.Version.Major > 5 Then
            If cPath.ToString.ToUpper = "C:\" Or cPath.ToString.ToUpper = "C:" Then
                MsgBox("You are trying to create data file in a folder that the Operating System does not allow.  Error in Folder Selection!", MsgBoxStyle.Critical, "Folder and File Name Validation")
                Exit Sub
            End If
        End If

        cFullName = Me.txtFileName.Text.ToString.Trim
        cVdbName = cFullName.ToString.Trim + ".VDB5"
        ' Example: path "D:\Repair" and name "Invoice" give "D:\Repair\Invoice.VDB5", and cPath
        ' becomes "D:\Repair\".
        If cPath.ToString.EndsWith("\") = False Then
            cFullName = cPath.ToString + "\" + cFullName.ToString.Trim + ".VDB5"
            cPath = cPath.ToString + "\"
        Else
            cFullName = cPath.ToString + cFullName.ToString.Trim + ".VDB5"
            cPath = cPath.ToString
        End If

        If File.Exists(cFullName.ToString) = False Then

            ' The new data file is a copy of the template, so its structure comes from
            ' NEWSET.VDB5.
            File.Copy(Application.StartupPath + "\NEWSET.VDB5", cPath.ToString + cVdbName.ToString)

            SysVar.iDataFilePath = cPath.ToString
            SysVar.iDataFileName = cVdbName.ToString.Trim

            ' Write puts each value in quotes with a comma between them, which Input in
            ' GetDataPath reads back as the same two fields. Both files get the same folder and
            ' name.
            FileOpen(1, Me.cSysPath + "PATH.TXT", OpenMode.Output)
            Write(1, cPath.ToString)
            Write(1, SysVar.iDataFileName.ToString)
            FileClose(1)

            FileOpen(1, Me.cSysPath + "DataFile.TXT", OpenMode.Output)
            Write(1, cPath.ToString)
            Write(1, SysVar.iDataFileName.ToString)
            FileClose(1)
            ' OK closes the form and tells the caller a file was created.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            MsgBox("Cannot Create Duplicate Data Files!", MsgBoxStyle.Critical, "Set System Data File Path")
            Exit Sub
        End If

        cPath = Nothing
        cFullName = Nothing
        cVdbName = Nothing

    End Sub

    Private Sub txtPath_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPath.Validating
        Dim cTmpDir As String

        cTmpDir = Me.txtPath.Text.ToString.Trim
        If cTmpDir.ToString.Length > 0 Then
            ' Removes one trailing backslash so the path box always holds the folder without it.
            If cTmpDir.ToString.EndsWith("\") = True Then
                cTmpDir = Mid(cTmpDir.ToString, 1, cTmpDir.ToString.Length - 1)
            End If
            Try
                If Directory.Exists(cTmpDir.ToString) Then
                    Me.txtPath.Text = cTmpDir.ToString.Trim
                Else
                    ' If the user answers No, the text stays unchanged and focus may still leave
                    ' the box.
                    If MsgBox("Folder Does not Exit. Create New Folder?", MsgBoxStyle.YesNo, "Create New Folder") = MsgBoxResult.Yes Then
                        Directory.CreateDirectory(cTmpDir.ToString)
                        Me.txtPath.Text = cTmpDir.ToString
                    End If
                End If
            Catch ex As Exception
                ' Errors are only reported. Validation is not cancelled, so focus can still move
                ' on.
                MsgBox("Error in Creating or accessing the Folder. Please enter or select a different folder. Make sure you have Read and Write access to this folder.", MsgBoxStyle.Critical, "Create New Folder")
            End Try
        End If
        cTmpDir = Nothing
    End Sub

    Private Sub txtFileName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFileName.Validating

        If CheckVdbName() = False Then
            Me.txtFileName.Text = ""  'Changed to empty the Entry
            ' Cancelling keeps focus in the name box until a valid, unused name is entered.
            e.Cancel = True

            Exit Sub
        Else
            Me.lOkay = True
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when both boxes have text and "&lt;path&gt;\&lt;name&gt;.VDB5" does not
    ''' exist yet. A duplicate name also clears the name box.
    ''' </summary>
    Private Function CheckVdbName() As Boolean
        Dim retValue As Boolean
        Dim cPath As String
        Dim cVdbName As String

        Me.lOkay = False
        retValue = False

        cVdbName = Me.txtFileName.Text.ToString.Trim
        cPath = Me.txtPath.Text.ToString.Trim

        ' If either box is empty, the result is False and no message is shown.
        If cVdbName.ToString.Trim.Length > 0 And cPath.ToString.Trim.Length > 0 Then
            cPath = Me.txtPath.Text.ToString.Trim

            If cPath.ToString.EndsWith("\") = False Then
                cVdbName = cPath.ToString + "\" + cVdbName.ToString.Trim + ".VDB5"
            Else
                cVdbName = cPath.ToString + cVdbName.ToString.Trim + ".VDB5"
            End If

            If File.Exists(cVdbName.ToString.Trim) = True Then
                MsgBox("Data File Name Already Exists!  Please Select other Name", MsgBoxStyle.Critical, "Data Files Name Validation")
                Me.txtFileName.Text = ""
            Else
                Me.lOkay = True
                retValue = True
            End If
        End If

        cVdbName = Nothing
        cPath = Nothing

        Return retValue
    End Function

End Class
