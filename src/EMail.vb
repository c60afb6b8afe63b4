' A form that takes recipient, copy, sender, subject, body and attachment path and sends them as
' one SMTP message, using server settings read from a system values table. The overloaded
' constructor stores the caller's values in four fields, Load copies them into the text boxes, and
' the send button disables both buttons while SendEMailNow validates the input, builds the
' MailMessage and SmtpClient, and reports the outcome in message boxes. Closing clears the fields,
' and Enter moves focus like Tab everywhere except the message box.
#Region " Imports "
Imports System
Imports System.Windows.Forms
Imports System.IO
Imports System.Math
Imports System.Drawing
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Net
Imports System.Net.Mail
#End Region
Public Class EMail
#Region " Variables "
    ''' <summary>
    ''' These fields carry the constructor's arguments until Load copies them into the text boxes;
    ''' FormClosing sets them back to Nothing.
    ''' </summary>
    Dim cToEmail As String
    Dim cSubject As String
    Dim cAttachFile As String
    Dim cMessage As String
#End Region
#Region " EMail Load "
    ''' <summary>
    ''' Me.New() runs the parameterless constructor before the fields are filled. Every argument has
    ''' ToString called on it, so a Nothing argument throws here. Load relies on this constructor
    ''' having been used, because it calls ToString on all four fields.
    ''' </summary>
    Friend Sub New(ByVal cTo As String, cMess As String, cAtt As String, cSub As String)
        Me.New()
        'This SubNew() Overloaded Creator loads when the form is being called with the public variables filled for setting up EMails with attachments
        Me.cToEmail = cTo.ToString
        Me.cSubject = cSub.ToString
        Me.cAttachFile = cAtt.ToString
        Me.cMessage = cMess.ToString
    End Sub
    ''' <summary>
    ''' Clears the stored values and forces a garbage collection each time the form closes.
    ''' </summary>
    Private Sub EMail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.cToEmail = Nothing
        Me.cSubject = Nothing
        Me.cAttachFile = Nothing
        Me.cMessage = Nothing
        System.GC.Collect()
    End Sub
    Private Sub EMail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Setup ToolTips
        ToolTip.SetToolTip(Me.txtEMailTo, "Send E-Mail TO. Recipients E-Mail Address")
        ToolTip.SetToolTip(Me.txtCc1, "Copy to E-Mail Addresses: Please enter ; between e-mail addresses.")
        ToolTip.SetToolTip(Me.txtFrom, "E-Mail Sent By - E-Mail address of Sender.")
        ToolTip.SetToolTip(Me.txtSubject, "E-Mail Subject")
        ToolTip.SetToolTip(Me.txtMessage, "E-Mail Text Message")
        ToolTip.SetToolTip(Me.btnEmail, "Send E-Mail")
        ToolTip.SetToolTip(Me.BtnExit, "Close and Exit E-Mail Screen")
        Me.txtEMailTo.Text = Me.cToEmail.ToString.Trim
        Me.txtSubject.Text = Me.cSubject.ToString.Trim
        ' The attachment path is the user data path joined directly to the file name, with no
        ' separator added and no trimming, so any separator must already be in one of the two
        ' parts.
        Me.txtAttach.Text = SysFunc.ReturnUserDataPath.ToString & Me.cAttachFile.ToString()
        Me.txtMessage.Text = Me.cMessage.ToString.Trim
        Me.txtFrom.Text = SysVar.iUserEmail.ToString.Trim
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
#End Region
#Region " EntersToTabs: Toggle Enters to Tabs "
    Private Sub EMail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Only the control named txtMessage, compared in upper case, keeps Enter as a new line;
        ' every other focused control treats Enter as Tab.
        If Me.ActiveControl.Name.ToString.ToUpper <> "TXTMESSAGE" Then 'Do not allow multiline textbox change process below execute or change of an enter key to a tab ever in multiline textbox
            If e.KeyChar = ChrW(Keys.Enter) Then
                ' Marking the key handled drops the Enter itself, and SendKeys then moves focus to
                ' the next control in tab order.
                e.Handled = True
                System.Windows.Forms.SendKeys.Send("{Tab}")
            End If
        End If
    End Sub
#End Region
#Region " Send an E-Mail Process "
    Private Sub SendEMailNow()
        ' Procedure which builds an email and sends it.
        Dim cServer As String = ""
        Dim cUserID As String = ""
        Dim cPass As String = ""
        Dim nPort As Integer = 0
        ' Checks run in this order: recipient, outgoing server, then sender address. Each failure
        ' shows a message and returns before any mail object is created.
        If Me.txtEMailTo.Text.ToString.Trim.Length = 0 Then
            MsgBox("Please Enter a Valid Recipient E-Mail Address!", MsgBoxStyle.Critical, "Missing TO Email Address")
        Else
            SysVar.TSysValueTable.First() 'Goto Start of File
            cServer = DBFOpen.GetStrData(SysVar.TSysValueTable, "SMTPServer").ToString.Trim()
            If cServer.ToString.Trim.Length = 0 Then
                MsgBox("No outgoing server name - Please enter your outgoing server name in System Defaults Screen", MsgBoxStyle.Critical, "Missing Outgoing Server Name")
            Else
                SysVar.TSysValueTable.First() 'Goto Start of File
                cUserID = DBFOpen.GetStrData(SysVar.TSysValueTable, "SMTPUser").ToString.Trim()
                cPass = DBFOpen.GetStrData(SysVar.TSysValueTable, "SMTPPass").ToString.Trim()
                If Me.txtFrom.Text.ToString.Trim.Length = 0 Then
                    MsgBox("Please Enter a Valid From E-Mail Address!", MsgBoxStyle.Critical, "Missing From Email Address")
                Else
                    ' The port comes from the "SmTpPort" entry, and zero falls back to 25. For
                    ' example, a stored 0 gives port 25, while a stored 587 is used as is.
                    nPort = 0 'If port number is zero then it should be default to 25
                    nPort = DBFOpen.GetInt32Data(SysVar.TSysValueTable, "SmTpPort")
                    If nPort = 0 Then
                        nPort = 25
                    End If
                    System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                    Dim sMsg As String = ""
                    sMsg = Me.txtFrom.Text.ToString.Trim
                    Dim mailMsg As System.Net.Mail.MailMessage = New System.Net.Mail.MailMessage()
                    Dim attachment As System.Net.Mail.Attachment = Nothing
                    Dim mailClient As System.Net.Mail.SmtpClient = New System.Net.Mail.SmtpClient()
                    ' Create the msg object to be sent
                    Dim fromAddress As System.Net.Mail.MailAddress = Nothing
                    Dim nPos As Integer = 0
                    Dim lCont As Boolean = True
                    Dim cCompare As String = Me.txtCc1.Text.ToString.Trim & Space(10)
                    Dim sMailItem As String = ""
                    Try
                    ' The attachment and sender address are created inside Try, so a missing file
                    ' or a malformed address jumps to the outer Catch and nothing is sent. Finally
                    ' disposes whatever objects were created.
                    attachment = New System.Net.Mail.Attachment(Me.txtAttach.Text.ToString.Trim)
                    fromAddress = New System.Net.Mail.MailAddress(sMsg.ToString)
                    mailClient.Host = cServer.ToString.Trim
                    mailClient.Port = nPort
                    With mailMsg
                        ' Add the recipient's email address
                        .To.Add(Me.txtEMailTo.Text.ToString.Trim)
                        If Me.txtFrom.Text.ToString.Trim.Length > 0 Then
                            .From = fromAddress
                        End If
                        ' The copy list is split on semicolons. Each piece before a ";" is trimmed
                        ' and added if it is not blank, and the rest is kept for the next pass.
                        ' When no ";" remains, the remainder is added if it is not blank. For
                        ' example, "a@x; ;b@y" adds a@x, skips the blank piece, then adds b@y.
                        If cCompare.ToString.Trim.Length > 0 Then
                            lCont = True
                            Do While lCont
                                nPos = InStr(cCompare.ToString, ";")
                                If nPos > 0 Then
                                    sMailItem = Mid(cCompare.ToString, 1, nPos - 1)
                                    If sMailItem.ToString.Trim.Length > 0 Then
                                        .CC.Add(sMailItem.ToString.Trim)
                                    End If
                                    cCompare = Mid(cCompare.ToString, nPos + 1)
                                Else
                                    If cCompare.ToString.Trim.Length > 0 Then
                                        .CC.Add(cCompare.ToString.Trim)
                                    End If
                                    lCont = False
                                    Exit Do
                                End If
                            Loop
                        End If
                        ' The sender is also added to CC, so they receive their own copy.
                        If Me.txtFrom.Text.ToString.Trim.Length > 0 Then
                            .CC.Add(Me.txtFrom.Text.ToString.Trim)
                        End If
                        .Subject = Me.txtSubject.Text.ToString.Trim
                        .Body = Me.txtMessage.Text.ToString.Trim
                        .Attachments.Add(attachment)
                    End With
                    ' Credentials, and SSL when "SmtpSSL" is true, are applied only when both a
                    ' user and a password are stored. Otherwise the message is sent without
                    ' authentication and without SSL.
                    If cPass.ToString.Trim.Length > 0 And cUserID.ToString.Trim.Length > 0 Then
                        'new and improved code to include SSL
                        If DBFOpen.GetInt32Data(SysVar.TSysValueTable, "SMtpPort") > 0 Then
                            mailClient.Port = nPort
                        End If
                        If DBFOpen.GetBooleanData(SysVar.TSysValueTable, "SmtpSSL") Then
                            mailClient.EnableSsl = True
                        End If
                        mailClient.Credentials = New System.Net.NetworkCredential(cUserID.ToString.Trim, cPass.ToString.Trim)
                    End If
                    ' This inner Try catches failures from Send, so the outer Catch sees only
                    ' errors from building the message. Both handlers show the full exception
                    ' text.
                    Try
                        mailClient.Send(mailMsg)
                        MsgBox("E-Mail Sent", vbInformation + vbOKOnly, "E-Mail Queued")
                    Catch ex As Exception
                        MsgBox("There was an error sending the message: " & ex.ToString)
                    End Try
                    Catch ex As Exception
                        MsgBox("There was an error sending the message: " & ex.ToString)
                    Finally
                        mailMsg.Dispose()
                        If attachment IsNot Nothing Then attachment.Dispose()
                        mailClient.Dispose()
                    End Try
                    mailMsg = Nothing
                    cServer = Nothing
                    sMsg = Nothing
                    attachment = Nothing
                    mailClient = Nothing
                    fromAddress = Nothing
                    nPos = Nothing
                    lCont = Nothing
                    nPort = Nothing
                    cCompare = Nothing
                    sMailItem = Nothing
                    cPass = Nothing
                    cUserID = Nothing
                    System.GC.Collect()
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    ' OK is set after any attempt that gets past validation, whether or not the
                    ' send succeeded. This closes the form when it was shown with ShowDialog.
                    Me.DialogResult = DialogResult.OK
                End If
            End If
        End If
    End Sub
#End Region
#Region " btnEmail_Click "
    Private Sub btnEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmail.Click
        'Send the E-Mail
        Me.btnEmail.Enabled = False
        Me.BtnExit.Enabled = False
        Me.SendEMailNow()
        Me.btnEmail.Enabled = True
        Me.BtnExit.Enabled = True
    End Sub
#End Region
#Region " btnExit_Click "
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' Exit returns the same OK result as a send attempt, so the caller cannot tell the two
        ' apart from the dialog result alone.
        Me.DialogResult = DialogResult.OK
    End Sub
#End Region
End Class
