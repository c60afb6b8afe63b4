''' <summary>
''' Edits the detail lines of one invoice and keeps its header totals in step. Load reads the
''' header's PST flag, date and PO number and fills the type list. Add, Change and Delete each write
''' one INVDET row, then ReTotal sums all the lines into the INVOICE header and LoadData refills the
''' grid. PutLine expects INVDET to already sit on a row ready for writing, either just inserted or
''' found and locked by LockLine. In VIEW mode only the grid and Cancel stay usable.
''' </summary>
Public Class FrmDet

    ''' <summary>
    ''' The invoice number that links the header, the detail rows and the grid query.
    ''' </summary>
    Dim nInvoice As Long
    ''' <summary>
    ''' Trimmed and upper-cased in the constructor; only "VIEW" is tested.
    ''' </summary>
    Dim cMode As String
    ' Taken from the invoice header: PST is charged only when the header says so.
    Dim lChgPst As Boolean
    ''' <summary>
    ''' Both are copied from the header into every line as InvDate and KeyPO.
    ''' </summary>
    Dim dInvDate As Date
    Dim cPONum As String

    Public Sub New(ByVal nInv As Long, ByVal cM As String)
        InitializeComponent()
        nInvoice = nInv
        cMode = cM.ToString.Trim.ToUpper
    End Sub

    Private Sub FrmDet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(CmbType, "Select Type of Invoice Detail")
        ToolTip.SetToolTip(C1NQty, "Enter Quantity / Hours")
        ToolTip.SetToolTip(C1NEach, "Enter Price for each Quantity / Hour")
        ToolTip.SetToolTip(btnAdd, "Add Detail Line entered")
        ToolTip.SetToolTip(btnChange, "Change Highlighted Detail Line to the values entered")
        ToolTip.SetToolTip(btnDelete, "Delete Highlighted Detail Line")
        ToolTip.SetToolTip(DbGDet, "Invoice Detail Lines. Double Click to load a line for change")
        ToolTip.SetToolTip(btnSave, "Save Invoice Detail and recalculate Invoice Totals")
        ToolTip.SetToolTip(btnCancel, "Exit Invoice Detail screen")

        ' If the header is not found, lChgPst stays False, so no line gets PST, and the header
        ' label stays blank.
        If SysVar.TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False) Then
            lChgPst = DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "ChgPst")
            dInvDate = SysVar.TInvoiceTable.Get("InvDate").Value
            cPONum = DBFOpen.GetStrData(SysVar.TInvoiceTable, "PONum").Trim
            lblInvoice.Text = "Invoice #: " & nInvoice & "   " & DBFOpen.GetStrData(SysVar.TInvoiceTable, "BName").Trim
        End If
        ' The type list is built from INVTYPE in index order, from First until EndOfTable.
        SysVar.TInvTypeTable.ActiveIndex = "INVTYPE_INVTYPE"
        SysVar.TInvTypeTable.First()
        Do While SysVar.TInvTypeTable.EndOfTable = False
            CmbType.Items.Add(DBFOpen.GetStrData(SysVar.TInvTypeTable, "InvType").Trim)
            SysVar.TInvTypeTable.Next()
        Loop
        ' A new line defaults to today's date and a quantity of 1.
        C1DWorkDate.Value = Now.Date
        C1NQty.Value = 1

        If cMode = "VIEW" Then
            For Each c As Control In Controls
                ' In VIEW mode the grid stays enabled so lines can be scrolled, and Cancel stays
                ' enabled as the only way out.
                If c IsNot btnCancel And c IsNot DbGDet Then c.Enabled = False
            Next
            btnSave.Visible = False
        End If
        LoadData()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub LoadData()
        ' The column order matters: LockLine reads DETID from column 0, and the double-click
        ' handler reads columns 1 to 5 as type, description, date, qty and each. nInvoice is
        ' passed for @P.
        LookCust.FillGrid(DbGDet, "SELECT DETID, DETTYPE, DESCRIPT, WORKDATE, QTY, EACH, PRICE, GST, PST, OTHERTAX1, LINETOTAL FROM INVDET WHERE INVOICE = @P ORDER BY WORKDATE", "INVDET", "Invoice Detail", nInvoice)
    End Sub

    Private Sub FrmDet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Writes the entry fields into the current INVDET row: amount = qty x each, and the taxes at
    ''' the rates in force on the work date.
    ''' </summary>
    Private Sub PutLine()
        Dim T = SysVar.TInvDetTable
        Dim dWork As Date = CDate(C1DWorkDate.Value)
        ' Example: qty 2.5 at 40.00 each gives a price of 100.00. At GST 5% and PST 7% that gives
        ' 5.00 and 7.00, and with no other tax the LineTotal is 112.00.
        Dim nPrice As Double = Math.Round(CDbl(C1NQty.Value) * CDbl(C1NEach.Value), 2)
        Dim nGstRate As Double = SysFunc.GetGSTPercent(dWork)
        ' Without the header's PST flag, the stored rate is 0 and so is the PST.
        Dim nPstRate As Double = If(lChgPst, SysFunc.GetPSTPercent(dWork), 0)
        Dim nGst As Double = Math.Round(nPrice * nGstRate / 100, 2)
        Dim nPst As Double = Math.Round(nPrice * nPstRate / 100, 2)
        Dim nOtx As Double = Math.Round(nPrice * SysFunc.GetOtherTax1Percent(dWork) / 100, 2)
        T.PutString("DetType", CmbType.Text.Trim)
        T.PutString("Descript", txtDescript.Text.Trim)
        T.PutDateTime("WorkDate", dWork)
        T.PutDateTime("InvDate", dInvDate)
        T.PutString("KeyPO", cPONum)
        T.PutDouble("Qty", CDbl(C1NQty.Value))
        T.PutDouble("Each", CDbl(C1NEach.Value))
        T.PutDouble("Price", nPrice)
        T.PutDouble("Cost", 0)
        T.PutDouble("Discount", 0)
        T.PutDouble("SubTot", nPrice)
        T.PutDouble("GstRate", nGstRate)
        T.PutDouble("PstRate", nPstRate)
        T.PutDouble("Gst", nGst)
        T.PutDouble("Pst", nPst)
        T.PutDouble("OtherTax1", nOtx)
        ' The flag follows the amount, so it is True only when the other-tax rate produced a
        ' non-zero amount.
        T.PutBoolean("ChgOtherTax1", nOtx <> 0)
        T.PutBoolean("ManualTax", False)
        T.PutDouble("LineTotal", Math.Round(nPrice + nGst + nPst + nOtx, 2))
        T.PutBoolean("Void", False)
        ' Posting and unlocking here serves both callers; after an Insert the unlock releases the
        ' new row.
        T.Post()
        T.Unlock(T.CurrentRow.RowId)
    End Sub

    ''' <summary>
    ''' Sums the lines into the INVOICE header: Total = SubTot - Discount + Interest + taxes +
    ''' HandShip, as HandShip and the posting code expect.
    ''' </summary>
    Private Sub ReTotal()
        ' The same four column names exist in INVDET and INVOICE, so index i sums one column and
        ' writes it back under the same name.
        Dim aCol() As String = {"SubTot", "Gst", "Pst", "OtherTax1"}
        ' nSum(3) declares four elements, 0 to 3, one for each entry of aCol.
        Dim nSum(3) As Double
        SysVar.TInvDetTable.ActiveIndex = "INVDET_INVOICE"
        ' With no lines left, all four sums stay 0 and the header is written with zero totals.
        If SysVar.TInvDetTable.Find("INVOICE:" & nInvoice, "INVDET_INVOICE", False, False) Then
            ' The walk stops when the invoice number changes or the table ends.
            Do While DBFOpen.GetInt64Data(SysVar.TInvDetTable, "Invoice") = nInvoice And Not SysVar.TInvDetTable.EndOfTable
                For i As Integer = 0 To 3
                    nSum(i) = Math.Round(nSum(i) + DBFOpen.GetDoubleData(SysVar.TInvDetTable, aCol(i)), 2)
                Next
                SysVar.TInvDetTable.Next()
            Loop
        End If
        Dim T = SysVar.TInvoiceTable
        ' If the header is not found or cannot be locked, none of the sums below are written.
        If T.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False) AndAlso DBFOpen.LockRecord(T, "Invoice Header Record") Then
            For i As Integer = 0 To 3
                T.PutDouble(aCol(i), nSum(i))
            Next
            ' Example: SubTot 200.00, Discount 10.00, Interest 0, GST 9.50, PST 13.30, other tax
            ' 0, HandShip 5.00 gives InvTotal 190.00 and Total 217.80. With Amt_Paid 100.00,
            ' OutStand is 117.80.
            Dim nInvTot As Double = Math.Round(nSum(0) - DBFOpen.GetDoubleData(T, "Discount"), 2)
            Dim nTotal As Double = Math.Round(nInvTot + DBFOpen.GetDoubleData(T, "Interest") + nSum(1) + nSum(2) + nSum(3) + DBFOpen.GetDoubleData(T, "HandShip"), 2)
            Dim nOutStand As Double = Math.Round(nTotal - DBFOpen.GetDoubleData(T, "Amt_Paid"), 2)
            T.PutDouble("InvTotal", nInvTot)
            T.PutDouble("Total", nTotal)
            T.PutDouble("OutStand", nOutStand)
            ' Status is set to DUE only when money is owed; otherwise it is left as it was.
            If nOutStand > 0 Then T.PutString("Status", "DUE")
            T.Post()
            T.Unlock(T.CurrentRow.RowId)
        End If
    End Sub

    ''' <summary>
    ''' Moves INVDET onto the highlighted line and locks it; False when no line is highlighted.
    ''' </summary>
    Private Function LockLine() As Boolean
        ' A negative bookmark means no grid row is highlighted.
        If DbGDet.Bookmark < 0 Then Return False
        ' Column 0 of the grid is DETID. AndAlso tries the lock only when the row was found.
        Return SysVar.TInvDetTable.Find("DETID:" & DbGDet(DbGDet.Bookmark, 0), "INVDET_DETID", False, False) AndAlso
            DBFOpen.LockRecord(SysVar.TInvDetTable, "Invoice Detail Record")
    End Function

    Private Function LineOk() As Boolean
        ' A line needs a description and a work date before it can be added or changed.
        If txtDescript.Text.Trim.Length = 0 Or C1DWorkDate.ValueIsDbNull Then
            MsgBox("Please Enter Description and Work Date.", MsgBoxStyle.Critical, "Invoice Detail")
            Return False
        End If
        Return True
    End Function

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If Not LineOk() Then Exit Sub
        ' The new row gets its invoice number and the next detail id before PutLine fills in the
        ' rest.
        SysVar.TInvDetTable.Insert()
        SysVar.TInvDetTable.PutInt64("Invoice", nInvoice)
        SysVar.TInvDetTable.PutInt64("DetId", SysFunc.ReturnNextInvDetId())
        PutLine()
        ReTotal()
        LoadData()
        ' Type, date and quantity are kept for the next line; only the description and price are
        ' cleared.
        txtDescript.Clear()
        C1NEach.Value = 0
        txtDescript.Focus()
    End Sub

    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click
        ' The fields are checked before the lock is taken, so a bad entry never leaves a line
        ' locked.
        If Not LineOk() OrElse Not LockLine() Then Exit Sub
        PutLine()
        ReTotal()
        LoadData()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If DbGDet.Bookmark < 0 Then Exit Sub
        If MsgBox("Delete Highlighted Detail Line?", MsgBoxStyle.YesNo, "Invoice Detail") = MsgBoxResult.No Then Exit Sub
        If Not LockLine() Then Exit Sub
        ' The deleted row is posted and unlocked the same way PutLine finishes an edit, and the
        ' totals are then recomputed without it.
        SysVar.TInvDetTable.Delete()
        SysVar.TInvDetTable.Post()
        SysVar.TInvDetTable.Unlock(SysVar.TInvDetTable.CurrentRow.RowId)
        ReTotal()
        LoadData()
    End Sub

    Private Sub DbGDet_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGDet.DoubleClick
        If DbGDet.Bookmark < 0 Then Exit Sub
        ' The highlighted line is copied into the entry fields so it can be adjusted and written
        ' back with Change.
        CmbType.Text = DbGDet(DbGDet.Bookmark, 1).ToString.Trim
        txtDescript.Text = DbGDet(DbGDet.Bookmark, 2).ToString.Trim
        C1DWorkDate.Value = DbGDet(DbGDet.Bookmark, 3)
        C1NQty.Value = DbGDet(DbGDet.Bookmark, 4)
        C1NEach.Value = DbGDet(DbGDet.Bookmark, 5)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The totals are recomputed once more before closing, so the header matches the lines even
        ' if an earlier ReTotal could not lock it.
        ReTotal()
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' No closes the dialog and leaves the lines and header exactly as the earlier buttons
        ' wrote them.
        DialogResult = System.Windows.Forms.DialogResult.No
    End Sub

End Class
