''' <summary>
''' Shows one customer's invoices that still owe money, and the total outstanding, summed from
''' TRANS per invoice over the types I, P, X and Y as PayInv does.
''' </summary>
Public Class DispBal
    ''' <summary>
    ''' Stored in FillInSpace form for the Find. The loops compare it trimmed against the trimmed
    ''' column.
    ''' </summary>
    Private cCustId As String

    Friend Sub New(ByVal cCode As String)
        InitializeComponent()
        cCustId = FillInSpace(cCode.ToString, 20)
    End Sub

    Private Sub DispBal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Outstanding Balance Screen")
        lblCustName.Text = cCustId.Trim & "   " & GetCustomerName(cCustId).Trim
        Dim dsBal As New DataSet
        ' An in-memory table holds one row per invoice that still owes money and is bound to the
        ' grid at the end.
        Dim tBal As DataTable = dsBal.Tables.Add("INVBAL")
        tBal.Columns.Add("INVOICE", GetType(Long))
        tBal.Columns.Add("INVDATE", GetType(Date))
        tBal.Columns.Add("TOTAL", GetType(Double))
        tBal.Columns.Add("OUTSTAND", GetType(Double))
        Dim nSumTotal As Double = 0
        ' The active index is set so that Next walks the rows in customer order, which keeps one
        ' customer's rows together.
        TTransTable.ActiveIndex = "TRANS_CUSTID"
        If TTransTable.Find("CUST_ID:" & PrepareStr(cCustId), "TRANS_CUSTID", True, False) Then
            ' The outer loop stops when the customer code changes or the table ends. Each pass
            ' handles one invoice.
            Do While GetStrData(TTransTable, "Cust_Id").ToString.Trim = cCustId.Trim And Not TTransTable.EndOfTable
                Dim nInvNum As Long = GetInt64Data(TTransTable, "Invoice")
                Dim nInvBal As Double = 0, nInvTotal As Double = 0
                Dim dTransDate As Date = Now.Date
                ' The rows of one invoice sit together under TRANS_CUSTID and are summed as one.
                Do While GetStrData(TTransTable, "Cust_Id").ToString.Trim = cCustId.Trim And GetInt64Data(TTransTable, "Invoice") = nInvNum And Not TTransTable.EndOfTable
                    Dim cTrType As String = GetStrData(TTransTable, "TransType").ToString
                    ' The "I" row supplies the invoice total and date. If an invoice has no "I"
                    ' row, it shows a total of 0 and today's date.
                    If cTrType = "I" Then
                        nInvTotal = GetDoubleData(TTransTable, "Total")
                        dTransDate = TTransTable.Get("TransDate").Value
                    End If
                    ' InStr finds an empty string at position 1, so a blank type is excluded
                    ' first. The text comparison also counts lower-case i, p, x and y. Any other
                    ' type is left out of the balance.
                    If cTrType.Trim.Length > 0 AndAlso InStr("IPXY", cTrType, CompareMethod.Text) > 0 Then
                        ' Rounding to cents at each step keeps small floating-point drift from
                        ' making a paid invoice look like it owes 0.000001.
                        nInvBal = Math.Round(nInvBal + GetDoubleData(TTransTable, "Total"), 2)
                    End If
                    TTransTable.Next()
                Loop
                ' Invoices whose counted rows sum to exactly zero are left out of both the grid
                ' and the total.
                If nInvBal <> 0 Then
                    tBal.Rows.Add(nInvNum, dTransDate, nInvTotal, nInvBal)
                    nSumTotal = Math.Round(nSumTotal + nInvBal, 2)
                End If
            Loop
        End If
        ' The grid is bound after the loop, so it shows the finished set.
        DbGBal.SetDataBinding(dsBal, "INVBAL", True)
        lblOwe.Text = "Total Outstanding: " & Format(nSumTotal, "$###,###,##0.00")
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.DialogResult = DialogResult.No
    End Sub
End Class
