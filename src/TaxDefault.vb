''' <summary>
''' Edits the sales tax defaults kept in the first row of TSysValueTable. There are three taxes:
''' federal, provincial/state and one other. Each has a current rate, an effective date and the rate
''' that applied before that date, and the form also holds display names and a federal registration
''' number. On load the form sets tooltips, then LoadSysRec copies the row into the controls and
''' builds the rate and registration captions from the stored names. The Validating handlers keep
''' those captions in step as names are typed, and the save handler locks the row, writes every
''' control back, posts, unlocks, reloads system defaults and closes.
''' </summary>
Public Class TaxDefault

    Private Sub LoadSysRec()

        ' An empty table gets one blank row inserted and posted, so First() and the reads below,
        ' and later the save handler, always have a row to work on.
        If TSysValueTable.RowCount = 0 Then
            TSysValueTable.Insert()
            TSysValueTable.Post()
        End If

        TSysValueTable.First()

        C1NGstRate.Value = DBFOpen.GetDoubleData(TSysValueTable, "GstRate")
        txtFedGSTText.Text = DBFOpen.GetStrData(TSysValueTable, "FedGstText").ToString.Trim
        txtGstNo.Text = DBFOpen.GetStrData(TSysValueTable, "GstNo").ToString.Trim
        txtProvPstText.Text = DBFOpen.GetStrData(TSysValueTable, "ProvPstText").ToString.Trim
        txtOtherTax1Text.Text = DBFOpen.GetStrData(TSysValueTable, "OtherTax1Text").ToString.Trim

        ' A null date falls back to January 1, 1980 so the date control always has a value to
        ' show.
        If TSysValueTable.Get("GstDate").IsNull Then
            C1DGstDate.Value = CDate("JANUARY 1, 1980")
        Else
            C1DGstDate.Value = TSysValueTable.Get("GstDate").Value
        End If

        If TSysValueTable.Get("PstDate").IsNull Then
            C1DPstDate.Value = CDate("JANUARY 1, 1980")
        Else
            C1DPstDate.Value = TSysValueTable.Get("PstDate").Value
        End If

        ' A null other-tax date shows as January 1, 2010 here, while the save handler writes
        ' January 1, 1980 for an empty control.
        If TSysValueTable.Get("OtherTax1Date").IsNull Then
            C1DOtherTax1Date.Value = CDate("JANUARY 1, 2010")
        Else
            C1DOtherTax1Date.Value = TSysValueTable.Get("OtherTax1Date").Value
        End If

        C1NOldPstRate.Value = DBFOpen.GetDoubleData(TSysValueTable, "OldPstRate")
        C1NOldGstRate.Value = DBFOpen.GetDoubleData(TSysValueTable, "OldGstRate")
        C1NOldOtherTax1.Value = DBFOpen.GetDoubleData(TSysValueTable, "OldotherTax1")
        C1NOtherTax1.Value = DBFOpen.GetDoubleData(TSysValueTable, "OtherTax1")
        C1NPSTRate.Value = DBFOpen.GetDoubleData(TSysValueTable, "PstRate")

        ' Captions change only when a name is stored; with a blank name the labels keep their
        ' designer text. Example: a stored FedGstText of " HST " trims to give "HST Rate %:" and
        ' "HST Registration #:".
        If DBFOpen.GetStrData(TSysValueTable, "FedGstText").ToString.Trim.Length > 0 Then
            lblGstRate.Text = DBFOpen.GetStrData(TSysValueTable, "FedGstText").ToString.Trim & " Rate %:"
            lblGst.Text = DBFOpen.GetStrData(TSysValueTable, "FedGstText").ToString.Trim & " Registration #:"
        End If

        If DBFOpen.GetStrData(TSysValueTable, "ProvPstText").ToString.Trim.Length > 0 Then
            lblPstRate.Text = DBFOpen.GetStrData(TSysValueTable, "ProvPstText").ToString.Trim & " Rate %:"
        End If

        If DBFOpen.GetStrData(TSysValueTable, "OtherTax1Text").ToString.Trim.Length > 0 Then
            lblOtherTax1.Text = DBFOpen.GetStrData(TSysValueTable, "OtherTax1Text").ToString.Trim & " Rate %:"
        End If

        txtFedGSTText.Focus()

    End Sub

    Private Sub TaxDefault_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Enter is swallowed and replaced with a Tab keystroke, so Enter moves focus to the next
        ' control instead of reaching the focused control.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If

    End Sub

    Private Sub TaxDefault_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ToolTip.SetToolTip(C1NGstRate, "Enter Federal Sales Tax Rate %")
        ToolTip.SetToolTip(C1DGstDate, "Enter Effective date of Current Federal Sales Tax Rate")
        ToolTip.SetToolTip(C1NOldGstRate, "Enter Federal Sales Tax Rate % before effective date")

        ToolTip.SetToolTip(C1NPSTRate, "Enter Provincial/State Sales Tax Rate %")
        ToolTip.SetToolTip(C1DPstDate, "Enter Effective Date of Current Provincial/State Sales Tax Rate")
        ToolTip.SetToolTip(C1NOldPstRate, "Enter Provincial/State Sales Tax Rate % before effective Date")

        ToolTip.SetToolTip(txtFedGSTText, "Define Federal Sales Tax")
        ToolTip.SetToolTip(txtProvPstText, "Define Provincial / State Sales Tax")
        ToolTip.SetToolTip(txtGstNo, "Enter Federal Sales Tax Registration Number")

        ToolTip.SetToolTip(txtOtherTax1Text, "Define a third sales tax that you want to keep track of")
        ToolTip.SetToolTip(C1NOtherTax1, "Enter Other Tax %. Enter 0 if not in use.")
        ToolTip.SetToolTip(C1DOtherTax1Date, "Effective date of the other tax current rate.")
        ToolTip.SetToolTip(C1NOldOtherTax1, "Enter Old Tax % prior to effective date of current other sales tax.")

        ToolTip.SetToolTip(btnSave, "Save Sales Tax Defaults and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit Sales Tax Defaults Screen")

        ' Runs last in Load, so the captions it builds from stored names replace the designer text
        ' before the form is shown.
        LoadSysRec()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' Moves to the same first row that LoadSysRec read and that holds these settings.
        TSysValueTable.First()

        ' When the lock fails the branch is empty, so nothing is written, but LoadDefaults and
        ' Close below still run.
        If LockRecord(TSysValueTable, "System Tax Defaults Record") = False Then

        Else

            TSysValueTable.PutDouble("GstRate", C1NGstRate.Value)
            TSysValueTable.PutDouble("OldGstRate", C1NOldGstRate.Value)

            TSysValueTable.PutDouble("PstRate", C1NPSTRate.Value)
            TSysValueTable.PutDouble("oldPstRate", C1NOldPstRate.Value)

            TSysValueTable.PutString("GstNo", txtGstNo.Text.ToString)
            TSysValueTable.PutString("FedGstText", txtFedGSTText.Text.ToString)
            TSysValueTable.PutString("ProvPstText", txtProvPstText.Text.ToString)

            TSysValueTable.PutString("OtherTax1Text", txtOtherTax1Text.Text.ToString)
            TSysValueTable.PutDouble("OtherTax1", C1NOtherTax1.Value)
            TSysValueTable.PutDouble("OldOtherTax1", C1NOldOtherTax1.Value)

            ' Empty date controls are saved as January 1, 1980, the same fallback LoadSysRec shows
            ' for the GST and PST dates.
            If C1DGstDate.ValueIsDbNull = False Then
                TSysValueTable.PutDateTime("GstDate", CDate(C1DGstDate.Value))
            Else
                TSysValueTable.PutDateTime("GstDate", CDate("JANUARY 1, 1980"))
            End If

            If C1DPstDate.ValueIsDbNull = False Then
                TSysValueTable.PutDateTime("PstDate", CDate(C1DPstDate.Value))
            Else
                TSysValueTable.PutDateTime("PstDate", CDate("JANUARY 1, 1980"))
            End If

            If C1DOtherTax1Date.ValueIsDbNull = False Then
                TSysValueTable.PutDateTime("OtherTax1Date", CDate(C1DOtherTax1Date.Value))
            Else
                TSysValueTable.PutDateTime("OtherTax1Date", CDate("JANUARY 1, 1980"))
            End If

            ' The post comes before the unlock, so the row stays locked until the new values are
            ' written. The unlock uses the current row's id, which is the row LockRecord locked.
            TSysValueTable.Post()
            TSysValueTable.Unlock(TSysValueTable.CurrentRow.RowId)

        End If

        ' Runs on both paths, after the post when the save succeeds.
        SysFunc.LoadDefaults()
        Me.Close()

    End Sub


    ''' <summary>
    ''' The name is never left blank: an empty or all-space entry becomes "GST", and both captions
    ''' are rebuilt from the trimmed text. For example, "  QST " gives "QST Rate %:". e.Cancel is
    ''' never set, so focus can always leave the box.
    ''' </summary>
    Private Sub txtFedGSTText_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFedGSTText.Validating

        If txtFedGSTText.Text.ToString.Trim.Length > 0 Then

            lblGstRate.Text = txtFedGSTText.Text.ToString.Trim & " Rate %:"
            lblGst.Text = txtFedGSTText.Text.ToString.Trim & " Registration #:"

        Else
            txtFedGSTText.Text = "GST"
            lblGstRate.Text = txtFedGSTText.Text.ToString.Trim & " Rate %:"
            lblGst.Text = txtFedGSTText.Text.ToString.Trim & " Registration #:"

        End If

    End Sub

    ''' <summary>
    ''' Same rule for the provincial/state name, with "PST" as the fallback; only the rate caption
    ''' depends on it.
    ''' </summary>
    Private Sub txtProvPstText_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtProvPstText.Validating

        If txtProvPstText.Text.ToString.Trim.Length > 0 Then
            lblPstRate.Text = txtProvPstText.Text.ToString.Trim & " Rate %:"
        Else
            txtProvPstText.Text = "PST"
            lblPstRate.Text = txtProvPstText.Text.ToString.Trim & " Rate %:"
        End If
    End Sub
    ''' <summary>
    ''' Same rule for the third tax, with "Other Tax" as the fallback name, giving "Other Tax Rate
    ''' %:".
    ''' </summary>
    Private Sub txtOtherTax1Text_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtOtherTax1Text.Validating

        If txtOtherTax1Text.Text.ToString.Trim.Length > 0 Then
            lblOtherTax1.Text = txtOtherTax1Text.Text.ToString.Trim & " Rate %:"
        Else
            txtOtherTax1Text.Text = "Other Tax"
            lblOtherTax1.Text = txtOtherTax1Text.Text.ToString.Trim & " Rate %:"
        End If
    End Sub

End Class
