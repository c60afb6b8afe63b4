Imports C1.C1Preview

''' <summary>The Payables menu (invoices, vendors, payments, cheques, reversals), the payables
''' reports and the fax cover sheet.</summary>
Public Class PayablesTests
    Private Shared Function Shown(Of T As Form)(f As T) As T
        MsgBoxes.Watch()
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Private Shared Sub AddVendor(code As String, name As String)
        TVendorTable.Insert()
        TVendorTable.PutString("Vendor", code)
        TVendorTable.PutString("Name", name)
        TVendorTable.Post()
    End Sub

    ''' <summary>A DUE payable invoice as the Payable form leaves it; returns its PayId.</summary>
    Private Shared Function AddPayable(vendor As String, inv As String, dInv As Date, nTotal As Double) As Long
        Dim nId = ReturnPayableId()
        TPayableTable.Insert()
        TPayableTable.PutInt64("PayId", nId)
        TPayableTable.PutString("Vendor", vendor)
        TPayableTable.PutString("InvoiceNum", inv)
        TPayableTable.PutDateTime("InvDate", dInv)
        TPayableTable.PutDateTime("DueDate", dInv)
        TPayableTable.PutDouble("Total", nTotal)
        TPayableTable.PutDouble("Amt_Paid", 0)
        TPayableTable.PutDouble("OutStand", nTotal)
        TPayableTable.PutString("Status", "DUE")
        TPayableTable.Post()
        Return nId
    End Function

    Private Shared Function Payable(nId As Long) As (Status As String, Paid As Double, Out As Double)
        Assert.True(TPayableTable.Find("PAYID:" & nId, "PAYABLE_PAYID", False, False))
        Return (GetStrData(TPayableTable, "Status"), GetDoubleData(TPayableTable, "Amt_Paid"), GetDoubleData(TPayableTable, "OutStand"))
    End Function

    Private Shared Function PdfText(doc As C1PrintDocument) As String
        Dim file = Path.GetTempFileName()
        doc.Export(file, False)
        Using p = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & file & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Return p.StandardOutput.ReadToEnd()
        End Using
    End Function

    ''' <summary>Runs the click and returns the text of the preview it opens, one line a row.</summary>
    Private Shared Function Preview(click As Action) As String
        Dim s = ""
        MsgBoxes.OnDialog = Sub(d As Form)
                                If TypeOf d Is PreviewNew Then s = PdfText(CType(CType(d, PreviewNew).C1PInv.Document, C1PrintDocument))
                                d.DialogResult = DialogResult.OK
                            End Sub
        click()
        Return s
    End Function

    <Fact>
    Public Sub DollTextWritesTheChequeAmountInWords()
        Assert.Equal("one thousand two hundred thirty-four dollars and 56/100", DollText.Write_Num(1234.56))
        Assert.Equal("two million fifteen thousand one dollars and 07/100", DollText.Write_Num(2015001.07))
        Assert.Equal("zero dollars and 40/100", DollText.Write_Num(0.4))
    End Sub

    <Fact>
    Public Sub PayableInvoicesAreEnteredChangedAndDeletedUntilPaid()
        TestData.NewDataFile()
        AddVendor("ACME", "Acme Supply")
        Dim f = Shown(New Payable)
        f.txtVendor.Text = "acme"
        f.ValidateChildren()
        Assert.Equal("Acme Supply", f.lblVendor.Text)
        f.txtInvoice.Text = "A-100"
        f.C1DInvDate.Value = #3/1/2024#
        f.C1NAmount.Value = 100
        f.C1NFreight.Value = 10
        f.C1NGst.Value = 5.5
        f.btnSave.PerformClick()
        Assert.True(TPayableTable.Find("PAYID:1", "PAYABLE_PAYID", False, False))
        Assert.Equal(110.0, GetDoubleData(TPayableTable, "SubTot"))
        Assert.Equal(115.5, GetDoubleData(TPayableTable, "Total"))
        Assert.Equal((("DUE ", 0.0, 115.5)), Payable(1))
        Assert.Equal(1, f.DbGPay.Splits(0).Rows.Count)

        ' the same invoice number, vendor and date again is refused
        f.txtInvoice.Text = "A-100"
        f.C1DInvDate.Value = #3/1/2024#
        f.btnSave.PerformClick()
        Assert.Contains("already on file", MsgBoxes.AllText())
        Assert.Equal(1, f.DbGPay.Splits(0).Rows.Count)

        ' changed: the new amount and outstanding balance
        f.DbGPay.Row = 0
        f.btnEdit.PerformClick()
        Assert.Equal("A-100", f.txtInvoice.Text)
        f.C1NAmount.Value = 200
        f.btnSave.PerformClick()
        Assert.Equal((("DUE ", 0.0, 215.5)), Payable(1))

        ' once a payment exists it can be neither changed nor deleted
        TPayDetTable.Insert()
        TPayDetTable.PutInt64("PayId", 1)
        TPayDetTable.Post()
        f.DbGPay.Row = 0
        f.btnEdit.PerformClick()
        f.btnDel.PerformClick()
        Assert.Equal(2, MsgBoxes.Texts.Where(Function(t) t.Contains("Cannot Change or Delete")).Count)
        Assert.Equal("", f.txtInvoice.Text)
        TPayDetTable.First()
        TPayDetTable.Delete()
        f.btnDel.PerformClick()
        Assert.False(TPayableTable.Find("PAYID:1", "PAYABLE_PAYID", False, False))
        f.Close()
    End Sub
End Class
