Public Class AboutBox

    Private Sub AboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With My.Application.Info
            Me.Text = "About " & .Title
            Me.lblTitle.Text = .Title
            Me.lblVersion.Text = "Version " & .Version.ToString
            Me.lblCompany.Text = .CompanyName & "  " & .Copyright
        End With
        Me.lblClient.Text = SysVar.iClientName
        ' No separator is added between the path and the name, so any separator has to come from
        ' the path itself.
        Me.lblDataFile.Text = "Data File: " & SysVar.iDataFilePath.ToString.Trim & SysVar.iDataFileName.ToString.Trim
    End Sub

End Class
