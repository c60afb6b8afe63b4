''' <summary>
''' Adds a new payment-type record to SysVar.TPayTypeTable or edits an existing one. The constructor
''' stores the code and the add/edit flag, and Load passes them to LoadPTypeRec, which either clears
''' the boxes or finds the record and fills them. txtPayType_Validating sets lAddErr when the code
''' is blank or already on file, and btnSave_Click will not save while that flag is set. Saving
''' inserts a row, or re-finds and locks the existing row, then writes, posts, unlocks and hands the
''' code back through SysVar.iRetVal.
''' </summary>
Public Class EditPayType
    Private cPayType As String
    Private lNewPayType As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Me.New runs InitializeComponent before the fields are set; cCode must not be Nothing,
    ''' because calling ToString on Nothing throws.
    ''' </summary>
    Friend Sub New(ByVal cCode As String, ByVal lNew As Boolean)
        Me.New()
        cPayType = cCode.ToString
        lNewPayType = lNew
    End Sub   'New

    Private Sub LoadPTypeRec()
        ' Clearing the flag here keeps an earlier validation failure from blocking Save.
        lAddErr = False
        If lNewPayType Then
            txtPayType.Clear()
            txtDescription.Clear()
            txtPayType.Focus()
            Exit Sub
        End If

        ' The code is trimmed, upper-cased and passed through SysFunc.FillInSpace with 20 when it
        ' is shorter than 20 characters. btnSave_Click and txtPayType_Validating do the same, so
        ' all three build the same PAYTYPE_PAYTYPE key.
        cPayType = cPayType.ToString.Trim.ToUpper
        If cPayType.ToString.Length < 20 Then
            cPayType = SysFunc.FillInSpace(cPayType.ToString, 20)
        End If
        If SysVar.TPayTypeTable.Find("PAYTYPE:" & SysFunc.PrepareStr(cPayType.ToString), "PAYTYPE_PAYTYPE", False, False) Then
            txtPayType.Text = DBFOpen.GetStrData(SysVar.TPayTypeTable, "PayType").ToString.Trim
            txtDescription.Text = DBFOpen.GetStrData(SysVar.TPayTypeTable, "Description").ToString.Trim
            ' A disabled box cannot take focus, so its duplicate check never runs against the
            ' record's own code.
            txtPayType.Enabled = False
            txtDescription.Focus()
        End If
    End Sub    'LoadPTypeRec
    Private Sub EditPayType_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        cPayType = Nothing
        lNewPayType = False
        lAddErr = False
        GC.Collect()
    End Sub
    Private Sub EditPayType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter becomes Tab, so leaving the code box this way still fires its Validating check.
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub EditPayType_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.txtPayType, "Enter a Unique Payment Type for type of receipts accepted")
        ToolTip.SetToolTip(Me.txtDescription, "Enter Payment Type description")
        ToolTip.SetToolTip(Me.btnSave, "Save Payment Type Record and Exit")
        ToolTip.SetToolTip(Me.btnCancel, "Close and Exit Payment Type Edit Screen")
        ' Upper-case entry matches the upper-cased codes the Find calls search for.
        txtPayType.CharacterCasing = CharacterCasing.Upper
        LoadPTypeRec()
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        SysVar.iRetVal = ""
        Me.DialogResult = System.Windows.Forms.DialogResult.No
    End Sub
    Private lAddErr As Boolean
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The flag stays set after a blank or duplicate code until validation passes again.
        If lAddErr Then
            MsgBox("Error in Payment Type Entered.  Please Re-Enter Payment Type", MsgBoxStyle.Critical, "Add Payment Type Record")
            Exit Sub
        End If
        If lNewPayType Then
            SysVar.TPayTypeTable.Insert()
        Else
            cPayType = cPayType.ToString.Trim.ToUpper
            If cPayType.ToString.Length < 20 Then
                cPayType = SysFunc.FillInSpace(cPayType.ToString, 20)
            End If
            ' The row is found again so the table's current row is this record before it is locked
            ' and written.
            If Not SysVar.TPayTypeTable.Find("PAYTYPE:" & SysFunc.PrepareStr(cPayType.ToString), "PAYTYPE_PAYTYPE", False, False) Then
                MsgBox("Payment Type Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Payment Type Record")
                Exit Sub
            Else
                If Not DBFOpen.LockRecord(SysVar.TPayTypeTable, "Payment Type Record") Then
                    MsgBox("Payment Type Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Payment Type Record")
                    Exit Sub
                End If
            End If
        End If
        ' The code is stored trimmed and upper-case; the description is stored exactly as typed.
        SysVar.TPayTypeTable.PutString("PayType", txtPayType.Text.ToString.Trim.ToUpper)
        SysVar.TPayTypeTable.PutString("Description", txtDescription.Text.ToString)
        SysVar.TPayTypeTable.Post()
        ' This runs after Post in both add and edit mode and releases the current row.
        SysVar.TPayTypeTable.Unlock(SysVar.TPayTypeTable.CurrentRow.RowId)
        ' The caller reads the saved code here; Cancel leaves an empty string instead.
        SysVar.iRetVal = txtPayType.Text.ToString
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    Private Sub txtPayType_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPayType.Validating
        Dim cPName As String
        cPName = txtPayType.Text.ToString.Trim.ToUpper
        lAddErr = False
        ' A blank code sets lAddErr but does not cancel, so focus can move on while Save is still
        ' refused.
        If cPName.ToString.Length > 0 Then
            If cPName.ToString.Length < 20 Then
                cPName = SysFunc.FillInSpace(cPName.ToString, 20)
            End If
            If SysVar.TPayTypeTable.Find("PAYTYPE:" & SysFunc.PrepareStr(cPName.ToString), "PAYTYPE_PAYTYPE", False, False) Then
                lAddErr = True
                MsgBox("Payment Type Already on File. Please Enter a Unique Payment Type!", MsgBoxStyle.Critical, "Payment Type Validation")
                ' For a duplicate, the box is cleared and e.Cancel keeps focus in it until another
                ' code is entered.
                txtPayType.Clear()
                e.Cancel = True
            End If
        Else
            MsgBox("Blank Payment Type. Please Enter a Unique Payment Type!", MsgBoxStyle.Critical, "Payment Type Validation")
            lAddErr = True
        End If
        cPName = Nothing
    End Sub


End Class    'EditPayType
