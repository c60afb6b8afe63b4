''' <summary>
''' A form for entering and showing the product license key. On load it reads a key saved as text in
''' the user data folder, checks it with SysFunc.GetLicenseNumber, and either shows it split into
''' four boxes or prompts for one. Saving joins the four boxes, checks them the same way, and writes
''' the key back to that file in the same format. It then sets SysVar.iLicCode and SysVar.iLicense
''' and closes the form. Pressing Enter moves focus to the next control, as Tab does.
''' </summary>
Public Class LicKey
    Private Sub GetLickey()
        Dim iLicStr As String = ""
        Dim sPath As String = SysFunc.ReturnUserDataPath().ToString()

        If System.IO.File.Exists(sPath.ToString & "Calnomex.TXT") = True Then
            FileOpen(1, sPath.ToString & "Calnomex.TXT", OpenMode.Input, OpenAccess.Default, OpenShare.Default)
            ' Each Input call reads one delimited field, so after the loop iLicStr holds only the
            ' last field in the file.
            While Not EOF(1)
                Input(1, iLicStr)
            End While
            FileClose(1)
            iLicStr = iLicStr.ToString.Trim
            If SysFunc.GetLicenseNumber(iLicStr.ToString) = True Then
                btnSave.Enabled = False
                ' Mid is 1-based, so a 16-character key splits into characters 1-4, 5-8, 9-12 and
                ' 13-16; a shorter key leaves the later boxes short or empty.
                txtLic1.Text = Mid(iLicStr.ToString, 1, 4)
                txtLic2.Text = Mid(iLicStr.ToString, 5, 4)
                txtLic3.Text = Mid(iLicStr.ToString, 9, 4)
                txtLic4.Text = Mid(iLicStr.ToString, 13, 4)

                ' User id "SP" sees the key in read-only boxes; any other user gets the boxes and
                ' lblCode hidden and sees lblKey instead.
                If SysVar.iUserId.ToString.Trim.ToUpper = "SP" Then
                    txtLic1.Enabled = False
                    txtLic2.Enabled = False
                    txtLic3.Enabled = False
                    txtLic4.Enabled = False
                Else
                    txtLic1.Visible = False
                    txtLic2.Visible = False
                    txtLic3.Visible = False
                    txtLic4.Visible = False
                    lblCode.Visible = False
                    lblKey.Visible = True
                End If
                lblLic.Text = "(c) Example Vendor Co.     Valid License Key Code.        This product is licensed"
            Else
                lblLic.Text = "This product requires a valid License Key Code. Please get in touch with Example Vendor Co. for licensing options.          sales@vendor.example"
                txtLic1.Focus()
            End If
        Else
            lblLic.Text = "This product requires a valid License Key Code. Please get in touch with Example Vendor Co. for licensing options.          sales@vendor.example"
            txtLic1.Focus()
        End If

        iLicStr = Nothing
        sPath = Nothing
    End Sub
    Private Sub LicKey_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnSave, "Save the License Key Code and Exit")
        ToolTip.SetToolTip(btnExit, "Close and Exit")
        Call GetLickey()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub LicKey_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Chr(13) is Enter; marking it handled suppresses the default handling before SendKeys
        ' moves focus on.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Boxes are joined in order; Trim removes only outer spaces, so spaces inside the joined
        ' key stay and reach validation.
        Dim iLicStr As String = txtLic1.Text.ToString & txtLic2.Text.ToString & txtLic3.Text.ToString & txtLic4.Text.ToString
        iLicStr = iLicStr.ToString.Trim
        Dim sPath As String
        If SysFunc.GetLicenseNumber(iLicStr.ToString) = True Then
            SysVar.iLicCode = iLicStr.ToString
            sPath = SysFunc.ReturnUserDataPath().ToString
            ' Output mode replaces any existing file, and Write quotes the string, which Input
            ' strips when GetLickey reads it back.
            FileOpen(1, sPath.ToString & "Calnomex.TXT", OpenMode.Output, OpenAccess.Default, OpenShare.Default)
            Write(1, iLicStr.ToString)
            FileClose(1)
            SysVar.iLicense = True
            sPath = Nothing
            Me.Close()
        Else
            ' An invalid key leaves the form open and nothing is written.
            MsgBox("Not a Valid License Key", MsgBoxStyle.Critical, "License Key Validation")
        End If
        iLicStr = Nothing
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub LinkWebSite_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkWebSite.LinkClicked
        System.Diagnostics.Process.Start("iexplore", "http://www.vendor.example")
    End Sub
    Private Sub LinkEMail_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkEMail.LinkClicked
        System.Diagnostics.Process.Start("mailto:info@vendor.example")
    End Sub
End Class
