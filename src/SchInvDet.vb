''' <summary>
''' Search dialog that finds invoice detail lines by the start of their description or detail type,
''' or by work date, and returns the invoice of the highlighted line in SysVar.iInvoiceNum. Load
''' puts the invoice number given to the constructor there first, so leaving with Exit returns it
''' unchanged.
''' </summary>
Public Class SchInvDet

    Dim nInvNum As Long

    Public Sub New(ByVal nInv As Long)
        InitializeComponent()
        nInvNum = nInv
    End Sub

    Private Sub SchInvDet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtSearch, "Enter the start of the Description or Detail Type to search by")
        ToolTip.SetToolTip(C1DWorkDate, "Enter the Work Date to search by")
        ToolTip.SetToolTip(btnSearch, "List the Invoice Detail Lines found")
        ToolTip.SetToolTip(btnOK, "Return Invoice of highlighted Detail Line to Invoice Screen")
        ToolTip.SetToolTip(btnExit, "Close and Exit Search by Detail Screen")
        rbDescript.Checked = True
        ' The date picker starts at today and is used only in work-date mode.
        C1DWorkDate.Value = Now.Date
        SysVar.iInvoiceNum = nInvNum
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub SchInvDet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter runs the search from any control on the form, not only the text box.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim lDate As Boolean = rbWorkDate.Checked
        ' Work date is an exact match on the date part of the picker; otherwise the upper-cased
        ' start of the text is matched against DETTYPE when rbType is checked, else DESCRIPT. Rows
        ' come out ordered by invoice, so lines of one invoice stay together.
        Dim cSql As String = "SELECT INVOICE, WORKDATE, DETTYPE, DESCRIPT, KEYPO, QTY, PRICE FROM INVDET WHERE " & If(lDate, "WORKDATE = @P", "Upper(" & If(rbType.Checked, "DETTYPE", "DESCRIPT") & ") LIKE @P") & " ORDER BY INVOICE"
        If LookCust.FillGrid(DbGDet, cSql, "INVDET", "Invoice Detail", If(lDate, CObj(CDate(C1DWorkDate.Value).Date), txtSearch.Text.Trim.ToUpper & "%")) = 0 Then MsgBox("No Invoice Detail found.", MsgBoxStyle.Information, "Search Invoice Detail")
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click, DbGDet.DoubleClick
        If DbGDet.Bookmark < 0 Then
            MsgBox("Please Search and Highlight a Detail Line.", MsgBoxStyle.Critical, "Search Invoice Detail")
            Exit Sub
        End If
        ' Column 0 is INVOICE, so the number returned is the line's invoice.
        SysVar.iInvoiceNum = CLng(DbGDet(DbGDet.Bookmark, 0))
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        DialogResult = System.Windows.Forms.DialogResult.No
    End Sub

End Class
