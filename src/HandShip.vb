Public Class HandShip

    Dim nInv As Long
    Dim cMode As String

    Public Sub New(ByVal nIn As Long, ByVal cM As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        nInv = nIn
        ' Trimming and upper-casing lets "view" or " View " select view mode.
        cMode = cM.ToString.Trim.ToUpper
    End Sub

    Private Sub LoadData()
        Me.C1NHandShip.Value = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "HandShip")
    End Sub

    Private Sub HandShip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        nInv = Nothing
        cMode = Nothing

        GC.Collect()
    End Sub

    Private Sub HandShip_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview is set, so the form sees Enter before the focused control and turns it into a
        ' Tab.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub HandShip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(C1NHandShip, "Enter Handling and Shipping Charges")
        ToolTip.SetToolTip(btnSave, "Save Changes / Addition to Invoice Handling / Shipping Charges")
        ToolTip.SetToolTip(btnCancel, "Cancel and Exit")

        ' Moves the invoice table's current row to this invoice, whose charge is shown; later
        ' reads and writes use that row.
        SysVar.TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False)
        LoadData()

        If cMode.ToString = "VIEW" Then
            btnSave.Visible = False
            btnCancel.Text = "E&xit"
            Dim nButtonCenter As Integer = 0
            ' The Integer assignment rounds the halved width; subtracting 43 puts the 80-wide
            ' button about on the middle.
            nButtonCenter = (Size.Width / 2)

            btnCancel.Left = nButtonCenter - 43
            ToolTip.SetToolTip(btnCancel, "Exit Shipping/Handling Charges Screen")
            nButtonCenter = 0
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' No tells the caller that cancel was chosen.
        Me.DialogResult = System.Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If SysVar.TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False) Then

            ' LOCK INVOICE RECORD
            If DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice Header Record") = True Then

                Dim nGrandTotal As Double

                'GET OLD INVOICE GRAND TOTAL 
                nGrandTotal = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "InvTotal")

                ' ADD INTEREST, TAXES AND OTHER TAXES TO OLD INVOICE GRAND TOTAL
                nGrandTotal = nGrandTotal + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Interest") + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "GST") + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "PST")
                ' The new total is the old InvTotal plus Interest, GST, PST, OtherTax1 and the
                ' entered charge, e.g. 100 + 2 + 5 + 7 + 0 + 10 = 124.
                nGrandTotal = nGrandTotal + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax1") + Me.C1NHandShip.Value

                ' round off calculated figures to 2 digits after decimal point
                nGrandTotal = Math.Round(nGrandTotal, 2)

                SysVar.TInvoiceTable.PutDouble("HandShip", CDbl(Me.C1NHandShip.Value))
                SysVar.TInvoiceTable.PutDouble("Total", nGrandTotal)

                ' Calculating Invoice Outstanding Amount
                Dim nOutStand As Double = 0
                ' A payment above the total makes this negative.
                nOutStand = nGrandTotal - DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Amt_Paid")
                SysVar.TInvoiceTable.PutDouble("OutSTand", nOutStand)

                ' Change STATUS to DUE if Outstanding Amount is not ZERO
                If nOutStand > 0 Then
                    ' When nothing or less than nothing is owed, Status keeps its stored value.
                    SysVar.TInvoiceTable.PutString("Status", "DUE")
                End If
                nOutStand = Nothing

                SysVar.TInvoiceTable.Post()
                SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
                nGrandTotal = 0.0
            Else
                MsgBox("Invoice Record Locked by Another User. CANNOT DELETE!", MsgBoxStyle.Critical, "Handling Shipping Charges Record")
            End If

        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
