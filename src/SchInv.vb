''' <summary>
''' Search dialog that finds invoices by number, customer code, bill-to name or P.O. number and
''' hands the chosen one back through SysVar. Each mode's radio button carries "index;column" in its
''' Tag, set by Modes; Load checks the button whose index matches the one given to the constructor,
''' and Mode splits the checked button's Tag so btnSearch_Click uses the column and btnOK_Click
''' returns the index. Load also seeds SysVar.iInvoiceNum and SysVar.iRetData with the values passed
''' in, so they stay unchanged when the dialog is left with Exit.
''' </summary>
Public Class SchInv

    Dim nInvNum As Long
    Dim cIndex As String

    Public Sub New(ByVal nInv As Long, ByVal cInd As String)
        InitializeComponent()
        nInvNum = nInv
        ' Trimmed and upper-cased so it matches the Tag prefixes in Load; "invoice_custinv" checks
        ' rbCust.
        cIndex = cInd.ToString.Trim.ToUpper
    End Sub

    ''' <summary>
    ''' Each search mode and the INVOICE column it searches, in the order of its index, which
    ''' becomes FrmInv's browse order.
    ''' </summary>
    Private Function Modes() As RadioButton()
        rbNumber.Tag = "INVOICE_INVOICE;INVOICE"
        rbCust.Tag = "INVOICE_CUSTINV;CUST_ID"
        rbName.Tag = "INVOICE_COMPANY;BNAME"
        rbPONum.Tag = "INVOICE_PONUM;PONUM"
        Return {rbNumber, rbCust, rbName, rbPONum}
    End Function

    Private Sub SchInv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtSearch, "Enter Invoice Number, Customer Code (F5 or Double Click to Browse), Bill To Name or P.O. # to search by")
        ToolTip.SetToolTip(btnSearch, "List the Invoices found")
        ToolTip.SetToolTip(btnOK, "Return highlighted Invoice to Invoice Screen")
        ToolTip.SetToolTip(btnExit, "Close and Exit Invoice Search Screen")
        txtSearch.CharacterCasing = CharacterCasing.Upper
        ' rbNumber stays checked when the index passed in matches no mode, a blank one included.
        rbNumber.Checked = True
        For Each rb As RadioButton In Modes()
            If rb.Tag.ToString.StartsWith(cIndex & ";") Then rb.Checked = True
        Next
        SysVar.iInvoiceNum = nInvNum
        SysVar.iRetData = cIndex
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub SchInv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter searches only while the search box has focus.
        If e.KeyCode = Keys.Enter And txtSearch.Focused Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub

    Private Function Mode() As String()
        Return Modes().First(Function(rb) rb.Checked).Tag.ToString.Split(";"c)
    End Function

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim cCol As String = Mode()(1)
        ' A number search is an exact match with no ORDER BY; the other modes match the start of
        ' the upper-cased column and are ordered by it.
        Dim cSql As String = "SELECT INVOICE, INVDATE, CUST_ID, BNAME, PONUM, TOTAL, OUTSTAND, INVSTAT FROM INVOICE WHERE " & If(cCol = "INVOICE", "INVOICE = @P", "Upper(" & cCol & ") LIKE @P ORDER BY " & cCol)
        ' Val reads the leading number of the text, so "123A" searches invoice 123 and a blank box
        ' invoice 0; other modes append % to the upper-cased text for LIKE. A result of 0 from
        ' FillGrid shows the not-found message.
        If LookCust.FillGrid(DbGInv, cSql, "INVOICE", "Invoice", If(cCol = "INVOICE", CObj(CLng(Val(txtSearch.Text))), txtSearch.Text.Trim.ToUpper & "%")) = 0 Then MsgBox("No Invoice found.", MsgBoxStyle.Information, "Search Invoice")
    End Sub

    Private Sub LookCustomer()
        ' Browsing applies only in customer mode, and a successful pick runs the search at once.
        If rbCust.Checked AndAlso New LookCust(txtSearch.Text, "CUSTID").Pick(txtSearch) Then btnSearch.PerformClick()
    End Sub

    Private Sub txtSearch_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.DoubleClick
        LookCustomer()
    End Sub

    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click, DbGInv.DoubleClick
        If DbGInv.Bookmark < 0 Then
            MsgBox("Please Search and Highlight an Invoice.", MsgBoxStyle.Critical, "Search Invoice")
            Exit Sub
        End If
        ' Column 0 of the grid is INVOICE, per the SELECT in btnSearch_Click.
        SysVar.iInvoiceNum = CLng(DbGInv(DbGInv.Bookmark, 0))
        ' The index of the checked mode goes back with the invoice.
        SysVar.iRetData = Mode()(0)
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Setting DialogResult closes the modal dialog; SysVar keeps the values seeded in Load.
        DialogResult = System.Windows.Forms.DialogResult.No
    End Sub

End Class
