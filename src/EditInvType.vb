''' <summary>
''' Edit dialog for one invoice detail type record, used both to add a new type and to change an
''' existing one. The constructor stores the code and the new-or-edit flag, and Load then calls
''' LoadPTypeRec, which either clears the boxes for entry or finds the record by its code and fills
''' them. Validating on the code box sets lAddErr when the code is blank or already on file, and
''' Save refuses to write while that flag is set. Save inserts a row or re-finds and locks the
''' existing one, writes both fields, posts, unlocks, and returns the code through SysVar.iRetVal
''' with DialogResult.OK.
''' </summary>
Public Class EditInvType
    Dim cInvType As String
    Dim lNewINVTYPE, lAddErr As Boolean

    Private Sub LoadPTypeRec()
        lAddErr = False
        If lNewINVTYPE = True Then
            txtInvType.Clear()
            txtDescript.Clear()
            txtInvType.Focus()
            Exit Sub
        End If
        'Seek on CODE field.
        cInvType = cInvType.ToString.Trim.ToUpper
        ' Codes under 20 characters go through SysFunc.FillInSpace with width 20 before the seek,
        ' and longer codes are used as they are; Save and Validating build the key the same way,
        ' so all three searches match alike.
        If cInvType.ToString.Length < 20 Then
            cInvType = SysFunc.FillInSpace(cInvType.ToString, 20)
        End If
        If SysVar.TInvTypeTable.Find("INVTYPE:" & SysFunc.PrepareStr(cInvType.ToString), "INVTYPE_INVTYPE", False, False) Then
            txtInvType.Text = DBFOpen.GetStrData(SysVar.TInvTypeTable, "INVTYPE").ToString.Trim
            txtDescript.Text = DBFOpen.GetStrData(SysVar.TInvTypeTable, "Descript").ToString.Trim

            ' Save writes the box text back as the key after re-finding the record by cInvType, so
            ' a disabled box keeps the written key equal to the one that was found.
            txtInvType.Enabled = False 'Primary Key - Can not change
            txtDescript.Focus()
        End If
    End Sub

    Private Sub EditInvType_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        cInvType = Nothing
        lNewINVTYPE = False
        lAddErr = False
        GC.Collect()
    End Sub

    Private Sub EditInvType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter moves focus to the next control, the same way Tab does.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")  'transfer.
        End If
    End Sub

    Private Sub EditInvType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtInvType, "Enter a Unique Invoice Detail Type")
        ToolTip.SetToolTip(txtDescript, "Enter Invoice Detail Type description")
        ToolTip.SetToolTip(btnSave, "Save Invoice Detail Type Record and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit Invoice Detail Type Edit Screen")

        txtInvType.CharacterCasing = CharacterCasing.Upper
        LoadPTypeRec()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' An empty iRetVal and DialogResult.No tell the caller that nothing was saved.
        SysVar.iRetVal = ""
        Me.DialogResult = DialogResult.No
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' lAddErr is set by txtInvType_Validating and cleared at the start of each validation.
        If lAddErr = True Then
            MsgBox("Error in Invoice Detail Type Entered.  " _
                & "Please Re-Enter Invoice Detail Type", MsgBoxStyle.Critical, "Add Invoice Detail Type Record")
            Exit Sub
        End If
        If lNewINVTYPE = True Then
            ' Insert starts a new row, which the PutString calls below fill before Post.
            SysVar.TInvTypeTable.Insert()
        Else    'Seek on ID field.
            cInvType = cInvType.ToString.Trim.ToUpper
            If cInvType.ToString.Length < 20 Then
                cInvType = SysFunc.FillInSpace(cInvType.ToString, 20)
            End If
            ' The search makes the record the current row again, so LockRecord and the writes act
            ' on that record.
            If SysVar.TInvTypeTable.Find("INVTYPE:" & SysFunc.PrepareStr(cInvType.ToString), "INVTYPE_INVTYPE", False, False) = False Then
                MsgBox("Invoice Detail Type Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical,
                       "Save Changes to Invoice Detail Type Record")
                Exit Sub
            End If
            If DBFOpen.LockRecord(SysVar.TInvTypeTable, "Payment Type Record") = False Then
                MsgBox("Invoice Detail Type Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical,
                    "Save Changes to Invoice Detail Type Record")
                Exit Sub
            End If
        End If
        'WRITE and REWRITE
        SysVar.TInvTypeTable.PutString("INVTYPE", txtInvType.Text.ToString.Trim.ToUpper)
        SysVar.TInvTypeTable.PutString("Descript", txtDescript.Text.ToString)

        SysVar.TInvTypeTable.Post()
        ' Unlock uses the row id of the current row, which is the row just posted.
        SysVar.TInvTypeTable.Unlock(SysVar.TInvTypeTable.CurrentRow.RowId)

        ' The caller reads the saved code from SysVar.iRetVal.
        SysVar.iRetVal = txtInvType.Text.ToString
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub txtInvType_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInvType.Validating
        Dim cCode As String
        cCode = txtInvType.Text.ToString.Trim.ToUpper
        lAddErr = False
        'See if Entry Exists in File.  If exists, do not allow to add.
        If cCode.ToString.Length > 0 Then
            If cCode.ToString.Length < 20 Then
                cCode = SysFunc.FillInSpace(cCode.ToString, 20)
            End If
            'Seek on ID field.
            If SysVar.TInvTypeTable.Find("INVTYPE:" & SysFunc.PrepareStr(cCode.ToString), "INVTYPE_INVTYPE", False, False) Then
                lAddErr = True
                MsgBox("Invoice Detail Type Already on File. " _
                       & "Please Enter a Unique Invoice Detail Type!", MsgBoxStyle.Critical, "Invoice Detail Type Validation")
                txtInvType.Clear()
                ' Cancelling keeps focus in the box after a duplicate, while a blank code only
                ' sets lAddErr, so Save is still blocked.
                e.Cancel = True
            End If
        Else
            MsgBox("Blank Invoice Detail Type. Please Enter a Unique Invoice Detail Type!", MsgBoxStyle.Critical, "Invoice Detail Type Validation")
            lAddErr = True
        End If
        cCode = Nothing
    End Sub

    Sub New(ByVal cCode As String, ByVal lNew As Boolean)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        cInvType = cCode.ToString
        ' Both fields must be set here, because Load reads them through LoadPTypeRec.
        lNewINVTYPE = lNew
    End Sub
End Class
