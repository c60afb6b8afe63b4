Imports C1.C1Preview

''' <summary>The Reports menu, invoices and receipts printed, previewed and e-mailed, and envelopes.</summary>
Public Class ReportTests
    Private Shared Function Shown(Of T As Form)(f As T) As T
        MsgBoxes.Watch()
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Private Shared Sub AddCust(code As String, name As String, Optional active As Boolean = True)
        TCustomerTable.Insert()
        TCustomerTable.PutString("Cust_Id", code)
        TCustomerTable.PutString("Company", name)
        TCustomerTable.PutBoolean("Active", active)
        TCustomerTable.Post()
    End Sub

    ''' <summary>Adds a row of (column, value) pairs; the value's type picks the Put call.</summary>
    Private Shared Sub Add(t As VistaDB.DDA.IVistaDBTable, ParamArray cols As Object())
        t.Insert()
        SetCols(t, cols)
    End Sub

    Private Shared Sub SetCols(t As VistaDB.DDA.IVistaDBTable, cols As Object())
        For i = 0 To cols.Length - 1 Step 2
            Dim v = cols(i + 1)
            If TypeOf v Is String Then
                t.PutString(cols(i), v)
            ElseIf TypeOf v Is Date Then
                t.PutDateTime(cols(i), v)
            ElseIf TypeOf v Is Boolean Then
                t.PutBoolean(cols(i), v)
            ElseIf TypeOf v Is Long Then
                t.PutInt64(cols(i), v)
            Else
                t.PutDouble(cols(i), v)
            End If
        Next
        t.Post()
    End Sub

    ''' <summary>Company settings, with a small logo stored (the reports open it as Logo.Bmp).</summary>
    Private Shared Sub SetCompany(ParamArray cols As Object())
        Dim bmp = Path.GetTempFileName()
        Using b As New Bitmap(40, 20)
            b.Save(bmp, Imaging.ImageFormat.Bmp)
        End Using
        TSysValueTable.First()
        TSysValueTable.PutFromFile("CompLogo", bmp)
        SetCols(TSysValueTable, New Object() {"Company", "Northwind Repairs"}.Concat(cols).ToArray())
    End Sub

    Private Shared Function PdfToText(file As String) As String
        Using p = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & file & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim s = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return s
        End Using
    End Function

    ''' <summary>Clicks the button and returns the text (through a PDF export) and the page count of the preview it opens.</summary>
    Private Shared Function Preview(button As Button) As (Text As String, Pages As Integer)
        Dim r = ("", 0)
        MsgBoxes.OnDialog = Sub(d As Form)
                                Dim pv = TryCast(d, PreviewNew)
                                If pv IsNot Nothing Then
                                    Dim file = Path.GetTempFileName()
                                    CType(pv.C1PInv.Document, C1PrintDocument).Export(file, False)
                                    r = (PdfToText(file), pv.C1PInv.PreviewPane.Controls.Count)
                                End If
                                d.DialogResult = DialogResult.OK
                            End Sub
        button.PerformClick()
        Return r
    End Function

    <Fact>
    Public Sub CustomerListShowsEveryCustomerAndTheCount()
        TestData.NewDataFile()
        AddCust("ACME", "Acme Tools")
        AddCust("BETA", "Beta Foods")
        AddCust("GONE", "Gone Away Inc", False)
        Dim f = Shown(New PrCustList)
        Dim r = Preview(f.btnPreview)
        Assert.Equal(1, r.Pages)
        Assert.Contains("CUSTOMER LIST", r.Text)
        Assert.Contains("Beta Foods", r.Text)
        Assert.DoesNotContain("Gone Away", r.Text)
        Assert.Contains("Total Customers: 2", r.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub InvoicePreviewHasEachCopyWithItsLinesTotalsAndNotes()
        TestData.NewDataFile()
        SetCompany("OffCopy", True, "ArCopy", True)
        AddCust("ACME", "Acme Tools")
        Add(TInvoiceTable, "Invoice", 1001L, "Cust_Id", "ACME", "InvDate", #3/2/2026#, "DueDate", #4/1/2026#, "SubTot", 150.0, "InvTotal", 150.0, "Gst", 7.5, "Total", 157.5, "InvStat", "OPEN")
        Add(TInvDetTable, "Invoice", 1001L, "WorkDate", #3/2/2026#, "DetType", "LABOUR", "Descript", "Replace pump seal", "Qty", 2.0, "Each", 75.0, "Price", 150.0)
        Add(TTransTable, "Cust_Id", "ACME", "Invoice", 1001L, "TransType", "I", "TransDate", #3/2/2026#, "Total", 157.5)
        Add(TInvNoteTable, "Invoice", 1001L, "Notes", "Seal kit under warranty")
        Dim f = Shown(New PrInvoice(1001, Nothing, "ONE"))
        Dim r = Preview(f.btnPreview)
        Assert.Equal(6, r.Pages)
        For Each copy In {"CUSTOMER", "OFFICE", "ACCOUNTING"}
            Assert.Contains(copy, r.Text)
        Next
        Assert.Contains("Replace pump seal", r.Text)
        Assert.Contains("$157.50", r.Text)
        Assert.Contains("NOTES  -  INVOICE NUMBER: 1001", r.Text)
        Assert.Contains("Seal kit under warranty", r.Text)
        Assert.Contains("Page: 2 of 2", r.Text)
        f.Close()
    End Sub
End Class
