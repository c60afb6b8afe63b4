Imports VistaDB
Imports VistaDB.DDA
Imports VistaDB.Diagnostic
Imports VistaDB.Provider

''' <summary>The data layer through the program's own modules (DBFOpen, SysFunc) on a fresh NEWSET.VDB5.</summary>
Public Class DataLayerTests
    Private Shared Sub AddTrans(cust As String, inv As Long, type As String, total As Double, d As Date)
        AddRow(SysVar.TTransTable, "Cust_Id", cust, "Invoice", inv, "TransType", type, "Total", total, "TransDate", d)
    End Sub

    ''' <summary>
    ''' The defaults give a closed invoice that is neither void nor bad debt, which is the set
    ''' PrInvList's filter keeps. Each test row therefore differs from a kept row by one argument.
    ''' </summary>
    Private Shared Sub AddInvoice(inv As Long, cust As String, d As Date, status As String, Optional invStat As String = "CLOSED", Optional void As Boolean = False, Optional badDebt As Boolean = False)
        AddRow(SysVar.TInvoiceTable, "Invoice", inv, "Cust_Id", cust, "InvDate", d, "Status", status, "InvStat", invStat, "Void", void, "BadDebt", badDebt)
    End Sub

    ''' <summary>
    ''' Collects Invoice numbers by walking from First to EndOfTable on the invoice table's current
    ''' index. The result shows both the active order and any filter or scope in force, and the
    ''' cursor is left past the last row.
    ''' </summary>
    Private Shared Function WalkInvoices() As List(Of Long)
        Dim l As New List(Of Long)
        SysVar.TInvoiceTable.First()
        Do While Not SysVar.TInvoiceTable.EndOfTable
            l.Add(DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice"))
            SysVar.TInvoiceTable.Next()
        Loop
        Return l
    End Function

    <Fact>
    Public Sub OpenAllDbfOpensTheNewFileAndCloseAllFilesReleasesIt()
        ' NewDataFile leaves the program's modules holding the new file open, which the exclusive
        ' open below relies on.
        TestData.NewDataFile()
        Dim name = SysVar.iDataFilePath & SysVar.iDataFileName
        ' A fresh file carries one SYSVALUE row with SysUpdate 1, the default login ADMINSYS and
        ' the cheque pay type.
        Assert.Equal(1L, SysVar.TSysValueTable.RowCount)
        SysVar.TSysValueTable.First()
        Assert.Equal(1L, DBFOpen.GetInt64Data(SysVar.TSysValueTable, "SysUpdate"))
        ' LOGINID is matched on the lower-case id, padded by FillInSpace to 10 characters and
        ' passed through PrepareStr. The password comes back upper-case, with trailing blanks
        ' trimmed.
        Assert.True(SysVar.TPassWdTable.Find("LOGINID:" & SysFunc.PrepareStr(SysFunc.FillInSpace("adminsys", 10)), "LOGINID", False, False))
        Assert.Equal("ADMINSYS", DBFOpen.GetStrData(SysVar.TPassWdTable, "Password").Trim)
        Assert.True(SysVar.TPayTypeTable.Find("PAYTYPE:" & Key("cheque"), "PAYTYPE_PAYTYPE", False, False))
        ' Re-Index needs the file to itself: refused with 117 while the program holds it.
        Dim ex = Assert.Throws(Of VistaDBException)(Function() VistaDBEngine.Connections.OpenDDA().OpenDatabase(name, VistaDBDatabaseOpenMode.ExclusiveReadWrite, Nothing))
        Assert.Equal(117, ex.ErrorId)
        ' Only after CloseAllFiles does the exclusive open succeed, and it is closed at once so
        ' that later tests can open the file.
        DBFOpen.CloseAllFiles()
        VistaDBEngine.Connections.OpenDDA().OpenDatabase(name, VistaDBDatabaseOpenMode.ExclusiveReadWrite, Nothing).Close()
    End Sub

    <Fact>
    Public Sub CountersGiveTheNextNumberAndKeepIt()
        TestData.NewDataFile()
        ' Each Return call hands out the next number and stores it. Two invoice numbers give 1 and
        ' 2, so SYSVALUE.INVOICE reads 2, while each other counter, asked for once, reads 1.
        Assert.Equal(1L, SysFunc.ReturnNextInvNo())
        Assert.Equal(2L, SysFunc.ReturnNextInvNo())
        Assert.Equal(1L, SysFunc.ReturnNextTransNo())
        Assert.Equal(1L, SysFunc.ReturnNextInvDetId())
        Assert.Equal(1L, SysFunc.ReturnPayableId())
        Assert.Equal(1L, SysFunc.ReturnPayTransId())
        ' The stored counters, read through the program's SQL path.
        Dim ds As New DataSet, conn As New VistaDBConnection With {.ConnectionString = DBFOpen.ConStr("R")}
        ' A separate connection through ConStr("R") is used, so the values checked are those
        ' written to the file and not those held in the program's open tables.
        conn.Open()
        Using da As New VistaDBDataAdapter With {.SelectCommand = New VistaDBCommand("SELECT * FROM SYSVALUE", conn)}
            da.Fill(ds, "SYSVALUE")
        End Using
        conn.Close()
        Dim r = ds.Tables("SYSVALUE").Rows(0)
        Assert.Equal(New Object() {2L, 1L, 1L, 1L, 1L}, New Object() {r("INVOICE"), r("TRANSNO"), r("DETID"), r("PAYID"), r("PAYTRANS")})
    End Sub

    <Fact>
    Public Sub CustomerBalanceAddsChargesLessDeductionsAndIsStored()
        TestData.NewDataFile()
        AddRow(SysVar.TCustomerTable, "Cust_Id", "ACME")
        AddRow(SysVar.TCustomerTable, "Cust_Id", "ACMEX")
        ' ACME's charges are 100 + 50 = 150, less the D entry of 40.25, giving 109.75. ACMEX's 999
        ' is left out although its id begins with ACME.
        AddTrans("ACME", 1, "I", 100, Today)
        AddTrans("ACMEX", 2, "I", 999, Today)
        AddTrans("ACME", 3, "I", 50, Today)
        AddTrans("ACME", 1, "D", 40.25, Today)
        Assert.Equal(109.75, SysFunc.GetCustomerBalance("ACME"))
        ' Called with lower-case "acme", UpdateCreditLimit still finds ACME and stores the same
        ' 109.75 in its Balance.
        Assert.True(SysFunc.UpdateCreditLimit("acme"))
        Assert.True(SysVar.TCustomerTable.Find("CUST_ID:" & Key("ACME"), "CUSTOMER_CUSTID", False, False))
        Assert.Equal(109.75, DBFOpen.GetDoubleData(SysVar.TCustomerTable, "Balance"))
    End Sub

    <Fact>
    Public Sub RightsGiveWriteViewOrNothingPerScreen()
        ' iUserRight holds one letter per screen, and the second ChkAccess argument lists the
        ' letters accepted. With "WNNNNNNNN" the reports screen gets W.
        SysVar.iUserRight = "WNNNNNNNN"
        Assert.True(SysFunc.ChkAccess(SysVar.REPORTS_ACCESS, "W"))
        ' With "NWV", customers get W and reports get N. Invoices get V, so "W" fails there but
        ' "VW" passes.
        SysVar.iUserRight = "NWV"
        Assert.True(SysFunc.ChkAccess(SysVar.CUSTOMER_MAINTENANCE, "W"))
        Assert.False(SysFunc.ChkAccess(SysVar.INVOICE_MAINTENANCE, "W"))
        Assert.True(SysFunc.ChkAccess(SysVar.INVOICE_MAINTENANCE, "VW"))
        Assert.False(SysFunc.ChkAccess(SysVar.REPORTS_ACCESS, "V"))
        ' ScrAccess checks like ChkAccess but shows a message on refusal. Watch records the texts
        ' so the two messages below can be checked; the allowed view on invoices adds none.
        MsgBoxes.Watch()
        Assert.False(SysFunc.ScrAccess(SysVar.INVOICE_MAINTENANCE, "W"))
        Assert.True(SysFunc.ScrAccess(SysVar.INVOICE_MAINTENANCE, "V"))
        Assert.False(SysFunc.ScrAccess(SysVar.RECEIPTS_MAINTENANCE, "V"))
        Assert.Equal({"View / Read Access Only", "Access Denied"}, MsgBoxes.Texts.ToArray())
    End Sub

    ''' <summary>PrInvList: closed, not void, not bad-debt invoices of one customer in a date range.</summary>
    <Fact>
    Public Sub FilteredWalkKeepsOnlyMatchingInvoicesInIndexOrder()
        TestData.NewDataFile()
        ' The From-format bound on 1/5 takes invoice 1 at 11 PM, and the To-format bound on 1/20
        ' takes invoice 8 at midnight. Invoice 2 on 1/21 falls out, 3 is OPEN, 4 is void, 5 is bad
        ' debt and 6 belongs to BAKER.
        AddInvoice(8, "ACME", #1/20/2010#, "DUE")
        AddInvoice(1, "ACME", #1/5/2010 11:00:00 PM#, "PAID")
        AddInvoice(2, "ACME", #1/21/2010#, "DUE")
        AddInvoice(3, "ACME", #1/6/2010#, "DUE", invStat:="OPEN")
        AddInvoice(4, "ACME", #1/6/2010#, "DUE", void:=True)
        AddInvoice(5, "ACME", #1/6/2010#, "DUE", badDebt:=True)
        AddInvoice(6, "BAKER", #1/6/2010#, "DUE")
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_CUSTINV"
        ' The customer key is built from "acme" in lower case and still matches the ACME rows.
        SysVar.TInvoiceTable.SetFilter("(INVDATE >= '" & SysFunc.RetDBFromDateFormatTime(#1/5/2010#) & "' AND INVDATE <= '" & SysFunc.RetDBDateFormatTime(#1/20/2010#) &
                                       "') AND CUST_ID = " & Key("acme") & " AND INVSTAT = 'CLOSED' AND VOID = False AND BADDEBT = False", True)
        ' The index is set again after SetFilter so the walk runs in INVOICE_CUSTINV order, giving
        ' 1 before 8 although 8 was added first.
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_CUSTINV"
        Assert.Equal({1L, 8L}, WalkInvoices().ToArray())
        SysVar.TInvoiceTable.ResetFilter()
        ' With the filter reset, all seven rows come back.
        Assert.Equal(7, WalkInvoices().Count)
    End Sub

    ''' <summary>AgedAr: the due invoices of one customer through a scope on INVOICE_STATUS.</summary>
    <Fact>
    Public Sub ScopedWalkSeesOnlyTheCustomersDueInvoices()
        TestData.NewDataFile()
        AddInvoice(3, "ACME", Today, "DUE")
        AddInvoice(1, "ACME", Today, "DUE")
        AddInvoice(2, "ACME", Today, "PAID")
        AddInvoice(4, "BAKER", Today, "DUE")
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_STATUS"
        ' STATUS is matched as 'DUE ' padded to four characters, the width GetStrData returns
        ' below. Using the same key as both ends of the scope limits the walk to ACME's due
        ' invoices, in invoice order 1, 3.
        Dim scope = "STATUS:'DUE ';CUST_ID:" & Key("ACME")
        SysVar.TInvoiceTable.SetScope(scope, scope)
        Assert.Equal({1L, 3L}, WalkInvoices().ToArray())
        SysVar.TInvoiceTable.First()
        Assert.Equal("DUE ", DBFOpen.GetStrData(SysVar.TInvoiceTable, "Status"))
        ' Inside the scope, BAKER's due invoice cannot be found, and the failed Find leaves the
        ' table at EndOfTable. Only after ResetScope does the same Find land on invoice 4.
        Assert.False(SysVar.TInvoiceTable.Find("STATUS:'DUE ';CUST_ID:" & Key("BAKER"), "INVOICE_STATUS", True, False))
        Assert.True(SysVar.TInvoiceTable.EndOfTable)
        SysVar.TInvoiceTable.ResetScope()
        Assert.True(SysVar.TInvoiceTable.Find("STATUS:'DUE ';CUST_ID:" & Key("BAKER"), "INVOICE_STATUS", True, False))
        Assert.Equal(4L, DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice"))
    End Sub

    <Fact>
    Public Sub LockRecordRefusesARowAnotherHandleHolds()
        TestData.NewDataFile()
        AddRow(SysVar.TCustomerTable, "Cust_Id", "ACME")
        ' The lock is taken through a second handle before the program's Find, so LockRecord must
        ' refuse and show "Lock failed". Once that handle closes, the same call succeeds.
        Dim other = LockedElsewhere("CUSTOMER", "CUSTOMER_CUSTID", "CUST_ID:" & Key("ACME"))
        MsgBoxes.Watch()
        Assert.True(SysVar.TCustomerTable.Find("CUST_ID:" & Key("ACME"), "CUSTOMER_CUSTID", False, False))
        Assert.False(DBFOpen.LockRecord(SysVar.TCustomerTable, "Customer Record"))
        Assert.Contains("Lock failed", MsgBoxes.AllText())
        other.Close()
        Assert.True(DBFOpen.LockRecord(SysVar.TCustomerTable, "Customer Record"))
    End Sub
End Class
