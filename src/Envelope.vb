' Prints one or more envelopes addressed to a customer or a vendor, optionally with the company's
' return address and logo, using a C1Report layout from ENV.XML. The constructor records the party
' id, an invoice number, the mode and, for customer mode with several envelopes, a copy of the
' invoice view. Load sets the title, shows the logo and checks the default options. The Print
' button asks for a printer and calls PrEnv once, or once per invoice row, setting cCustId and
' nInvoice before each call. PrEnv fills the report fields from the system, customer, invoice and
' vendor tables and prints.
Option Explicit On

Imports System.IO
Imports C1.C1Report

Public Class Envelope

    ''' <summary>
    ''' Customer or vendor id for the next envelope. PrEnv trims it and may pad it in place, and in
    ''' multi-envelope mode it is replaced from each invoice before PrEnv runs.
    ''' </summary>
    Private cCustId As String
    Private nInvoice As Long
    ''' <summary>
    ''' Stored trimmed and upper-cased. "CUSTOMER" selects the customer path, and any other value
    ''' selects the vendor path.
    ''' </summary>
    Private cWhich As String
    ''' <summary>
    ''' Filled only by btnPrint_Click from the print dialog, just before PrEnv uses it.
    ''' </summary>
    Private cPrinterName As String
    Private lMultiEnv As Boolean
    ''' <summary>
    ''' Built only when the mode is CUSTOMER and multi-envelope was requested, otherwise it stays
    ''' Nothing.
    ''' </summary>
    Private dvInv As DataView

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Chains to the parameterless constructor first so the designer controls exist before any
    ''' field is used.
    ''' </summary>
    Friend Sub New(ByVal cId As String, ByVal nInv As Long, ByVal cW As String, ByVal dsInv As DataSet, ByVal lM As Boolean)
        Me.New()

        cCustId = cId.ToString()
        nInvoice = nInv
        cWhich = cW.ToString.Trim.ToUpper
        lMultiEnv = lM

        If cWhich = "CUSTOMER" Then
            If lM = True Then
                ' Builds a separate DataView with the same row filter, sort and row-state filter
                ' as the table's DefaultView. The loop then walks the invoices in the caller's
                ' current order and subset, and later changes to DefaultView do not affect it.
                dvInv = New DataView(dsInv.Tables("INVOICE"), dsInv.Tables("INVOICE").DefaultView.RowFilter, dsInv.Tables("INVOICE").DefaultView.Sort, dsInv.Tables("INVOICE").DefaultView.RowStateFilter)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Clears the captured state and disposes the invoice view, when one was created, and Pdoc.
    ''' </summary>
    Private Sub Envelope_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        cCustId = Nothing
        nInvoice = Nothing
        cWhich = Nothing
        cPrinterName = Nothing

        If dvInv Is Nothing = False Then
            dvInv.Dispose()
        End If

        Pdoc.Dispose()
    End Sub

    Private Sub Envelope_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim PFileName As String
        Dim logoFile As FileStream


        If cWhich = "CUSTOMER" Then
            Me.Text = "Print Customer Address on Envelope"
        Else
            Me.Text = "Print Vendor Address on Envelope"
        End If

        ' The logo is read back from Logo.Bmp in this user data folder right after LoadSysLogoFile
        ' runs against the first system row, so that file must exist there by then.
        PFileName = ReturnUserDataPath.ToString()

        TSysValueTable.First()
        LoadSysLogoFile()
        logoFile = New FileStream(PFileName.ToString + "Logo.Bmp", FileMode.Open, FileAccess.Read)
        Try
            ' Copying into a new Bitmap lets the stream be closed in Finally. An image made by
            ' Image.FromStream otherwise needs its stream kept open for as long as it lives.
            Using logoImage As Image = Image.FromStream(logoFile)
                Me.PBox.Image = New Bitmap(logoImage)
            End Using
        Finally
            logoFile.Close()
        End Try
        logoFile = Nothing

        PFileName = Nothing
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Envelope")
        ToolTip.SetToolTip(btnPrint, "Print Envelope directly to Printer")
        ToolTip.SetToolTip(ChkCom10, "Check To print on Size 10 Envelope")
        ToolTip.SetToolTip(ChkB5, "Check To print on - (7.5 inch x 10.5 inch) Envelope")
        ToolTip.SetToolTip(ChkUs, "Check To print on US Letter - (8.5 inch x 11 inch) Envelope")
        ToolTip.SetToolTip(ChkRetAddr, "Check To print Return Address on Envelope")
        ToolTip.SetToolTip(ChkxMas, "Check To print on Custom XMas - (5.5 inch x 8 inch) Envelope")
        ' Checking ChkCom10 runs its handler, which unchecks the other sizes, so the form opens
        ' with the No. 10 layout and the return address selected.
        ChkRetAddr.Checked = True
        ChkCom10.Checked = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Loads the layout for the checked size, fills the return-address and recipient fields, then
    ''' prints directly to cPrinterName with no preview.
    ''' </summary>
    Private Sub PrEnv()
        Dim cDetailAddr As String = ""
        Dim rptEnv As C1.C1Report.C1Report

        ' Each checked box reloads the report, so only the last load matters. The checkbox
        ' handlers keep exactly one size checked.
        If ChkCom10.Checked = True Then
            Me.C1RepEnv.Load(Application.StartupPath & "\ENV.XML", "ENVNO10")
        End If

        If ChkB5.Checked = True Then
            Me.C1RepEnv.Load(Application.StartupPath & "\ENV.XML", "B5")
        End If

        If ChkUs.Checked = True Then
            Me.C1RepEnv.Load(Application.StartupPath & "\ENV.XML", "USLETT")
        End If

        If ChkxMas.Checked = True Then
            Me.C1RepEnv.Load(Application.StartupPath & "\ENV.XML", "XMAS")
        End If

        rptEnv = Me.C1RepEnv

        ' The return address comes from the current first system row. The city line is "City,
        ' Province   PostalCode", with two spaces after the comma and three before the code, for
        ' example "Springfield,  ON   A1B 2C3".
        If ChkRetAddr.Checked = True Then
            TSysValueTable.First()
            rptEnv.Fields("Logo").Picture = Me.PBox.Image
            cDetailAddr = GetStrData(TSysValueTable, "City").ToString().Trim()
            cDetailAddr = cDetailAddr & ",  " & GetStrData(TSysValueTable, "Province").ToString.Trim
            cDetailAddr = cDetailAddr & "   " & GetStrData(TSysValueTable, "PostalCode").ToString.Trim
            rptEnv.Fields("CompAddr3").Text = cDetailAddr.ToString().Trim

            ' With a second address line, the company name goes in CompName (red, bold, 10 pt)
            ' above Addr1 and Addr2. Without one, the block shifts down a line: the company goes
            ' in CompAddr1, underlined and red, and Addr1 goes in CompAddr2.
            If GetStrData(TSysValueTable, "Addr2").ToString().Trim.Length > 0 Then
                rptEnv.Fields("CompAddr2").Text = GetStrData(TSysValueTable, "Addr2").ToString().Trim()
                rptEnv.Fields("CompName").Text = GetStrData(TSysValueTable, "Company").ToString().Trim()
                rptEnv.Fields("CompName").ForeColor = Color.Red
                rptEnv.Fields("CompName").Font.Size = 10
                rptEnv.Fields("CompName").Font.Bold = True
                rptEnv.Fields("CompAddr1").Text = GetStrData(TSysValueTable, "Addr1").ToString().Trim()
            Else
                rptEnv.Fields("CompAddr2").Text = GetStrData(TSysValueTable, "Addr1").ToString().Trim()
                rptEnv.Fields("CompAddr1").Text = GetStrData(TSysValueTable, "Company").ToString().Trim()
                rptEnv.Fields("CompAddr1").Font.Underline = True
                rptEnv.Fields("CompAddr1").Font.Size = 10
                rptEnv.Fields("CompAddr1").Font.Bold = True
                rptEnv.Fields("CompAddr1").ForeColor = Color.Red
            End If

        Else
            ' With no return address only the logo field is touched, so the company text fields
            ' keep what the layout defines.
            rptEnv.Fields("Logo").Picture = " "
        End If

        ' Ids shorter than 20 characters go through FillInSpace(…, 20) before the lookup key is
        ' built. The padded value stays in cCustId.
        cCustId = cCustId.ToString.Trim

        ' In customer mode, a non-empty id uses the customer master record. An empty id falls back
        ' to the billing fields of invoice nInvoice, since the ElseIf pairs with the id-length
        ' test. If the lookup fails, the recipient fields are left as the layout has them.
        If cWhich = "CUSTOMER" Then
            If cCustId.ToString.Length > 0 Then
                If cCustId.ToString.Length < 20 Then
                    cCustId = FillInSpace(cCustId.ToString, 20)
                End If
                If TCustomerTable.Find("CUST_ID:" & PrepareStr(cCustId.ToString), "CUSTOMER_CUSTID", False, False) = True Then
                    ' The "Attn: " line is written only when a contact exists.
                    If GetStrData(TCustomerTable, "Contact").ToString().Trim.Length > 0 Then
                        rptEnv.Fields("CONTACT").Text = "Attn: " & GetStrData(TCustomerTable, "Contact").ToString().Trim
                    End If
                    rptEnv.Fields("Name").Text = GetStrData(TCustomerTable, "Company").ToString().Trim()
                    rptEnv.Fields("Addr1").Text = GetStrData(TCustomerTable, "Addr1").ToString().Trim()
                    rptEnv.Fields("Addr2").Text = GetStrData(TCustomerTable, "Addr2").ToString().Trim()
                    cDetailAddr = CityProv(GetStrData(TCustomerTable, "City").ToString(), GetStrData(TCustomerTable, "Province").ToString(), GetStrData(TCustomerTable, "PostalCode").ToString())
                    rptEnv.Fields("City").Text = cDetailAddr.ToString().Trim()
                End If
            ElseIf TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False) = True Then
                If GetStrData(TInvoiceTable, "BAtten").ToString().Trim.Length > 0 Then
                    rptEnv.Fields("CONTACT").Text = "Attn: " & GetStrData(TInvoiceTable, "BAtten").ToString().Trim
                End If
                rptEnv.Fields("Name").Text = GetStrData(TInvoiceTable, "BName").ToString().Trim()
                rptEnv.Fields("Addr1").Text = GetStrData(TInvoiceTable, "BAddr1").ToString().Trim()
                rptEnv.Fields("Addr2").Text = GetStrData(TInvoiceTable, "BAddr2").ToString().Trim()
                cDetailAddr = CityProv(GetStrData(TInvoiceTable, "BCity").ToString(), GetStrData(TInvoiceTable, "BProvince").ToString(), GetStrData(TInvoiceTable, "BPostalCode").ToString())
                rptEnv.Fields("City").Text = cDetailAddr.ToString().Trim()
            End If
        Else
            ' In vendor mode an empty id, or a vendor not found, leaves the recipient fields unset
            ' but still prints the envelope.
            If cCustId.ToString.Length > 0 Then

                If cCustId.ToString.Length < 20 Then
                    cCustId = FillInSpace(cCustId.ToString, 20)
                End If

                If TVendorTable.Find("VENDOR:" & PrepareStr(cCustId.ToString), "VENDOR_VENDOR", False, False) = True Then
                    If GetStrData(TVendorTable, "Contact").ToString().Trim.Length > 0 Then
                        rptEnv.Fields("CONTACT").Text = "Attn: " & GetStrData(TVendorTable, "Contact").ToString().Trim
                    End If
                    rptEnv.Fields("Name").Text = GetStrData(TVendorTable, "Name").ToString().Trim()
                    rptEnv.Fields("Addr1").Text = GetStrData(TVendorTable, "Addr1").ToString().Trim()
                    rptEnv.Fields("Addr2").Text = GetStrData(TVendorTable, "Addr2").ToString().Trim()
                    cDetailAddr = CityProv(GetStrData(TVendorTable, "City").ToString(), GetStrData(TVendorTable, "Province").ToString(), GetStrData(TVendorTable, "PostalCode").ToString())
                    rptEnv.Fields("City").Text = cDetailAddr.ToString().Trim()
                End If
            End If
        End If

        ' The printer picked in the dialog overrides the report document's default printer for
        ' this print.
        rptEnv.Document.PrinterSettings.PrinterName = cPrinterName
        rptEnv.Document.Print()

        rptEnv = Nothing
        cDetailAddr = Nothing
    End Sub

    Private Sub btnPreview_Click(sender As Object, e As EventArgs)

        Cursor.Current = Cursors.WaitCursor
        btnExit.Enabled = False
        btnPrint.Enabled = False

        If PrDialog.ShowDialog() = DialogResult.OK Then
            If cWhich = "CUSTOMER" Then
                If lMultiEnv = True Then
                    Dim nCnt As Long = 0
                    Dim nMax As Long = 0

                    nMax = CLng(dvInv.Count - 1)

                    For nCnt = 0 To nMax
                        Cursor.Current = Cursors.WaitCursor
                        nInvoice = CLng(dvInv(CInt(nCnt))("INVOICE"))
                        If TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False) = True Then
                            cCustId = GetStrData(TInvoiceTable, "Cust_Id").ToString()
                            PrEnv()
                        End If
                        Cursor.Current = Cursors.Default
                    Next
                Else
                    PrEnv()
                End If
            Else
                PrEnv()
            End If

        End If

        btnExit.Enabled = True
        btnPrint.Enabled = True
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Both buttons stay disabled while printing so a second click cannot start another run. They
    ''' are re-enabled even if the dialog is cancelled.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        Cursor.Current = Cursors.WaitCursor
        btnExit.Enabled = False
        btnPrint.Enabled = False
        Cursor.Current = Cursors.WaitCursor

        If PrDialog.ShowDialog() = DialogResult.OK Then
            ' The printer is captured only when the dialog returns OK. PrEnv reads it from the
            ' field.
            cPrinterName = PrDialog.PrinterSettings.PrinterName.ToString()

            If cWhich = "CUSTOMER" Then
                If lMultiEnv = True Then
                    Dim nCnt As Long = 0
                    Dim nMax As Long = 0

                    ' nMax is the last row index. An empty view gives 0 To -1, so the loop body
                    ' never runs and nothing prints.
                    nMax = CLng(dvInv.Count - 1)

                    For nCnt = 0 To nMax
                        Cursor.Current = Cursors.WaitCursor
                        ' Each row's INVOICE value becomes nInvoice. The invoice's Cust_Id then
                        ' replaces cCustId so PrEnv addresses that customer. Rows whose invoice is
                        ' not found are skipped without printing.
                        nInvoice = CLng(dvInv(CInt(nCnt))("INVOICE"))
                        If TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False) = True Then
                            cCustId = GetStrData(TInvoiceTable, "Cust_Id").ToString()
                            PrEnv()
                        End If
                        Cursor.Current = Cursors.Default
                    Next
                Else
                    PrEnv()
                End If
            Else
                PrEnv()
            End If
        End If

        Cursor.Current = Cursors.Default
        btnExit.Enabled = True
        btnPrint.Enabled = True
    End Sub

    ''' <summary>
    ''' The four size boxes act like radio buttons. Checking one unchecks the others, and each of
    ''' those assignments raises the other handlers, which do nothing more because their own box is
    ''' now unchecked.
    ''' </summary>
    Private Sub ChkB5_CheckedChanged(sender As Object, e As EventArgs) Handles ChkB5.CheckedChanged
        If ChkB5.Checked = True Then
            ChkUs.Checked = False
            ChkCom10.Checked = False
            ChkxMas.Checked = False
        End If

        ' Unchecking the only checked size would leave none selected, so ChkCom10 is checked
        ' again. The user cannot clear the last size.
        If ChkCom10.Checked = False And ChkUs.Checked = False And ChkB5.Checked = False And ChkxMas.Checked = False Then
            ChkCom10.Checked = True
        End If

    End Sub

    Private Sub ChkCom10_CheckedChanged(sender As Object, e As EventArgs) Handles ChkCom10.CheckedChanged
        If ChkCom10.Checked = True Then
            ChkUs.Checked = False
            ChkB5.Checked = False
            ChkxMas.Checked = False
        End If

        ' Clicking ChkCom10 while it is the only checked box unchecks it, reaches this test with
        ' all four false, and checks it straight back.
        If ChkCom10.Checked = False And ChkUs.Checked = False And ChkB5.Checked = False And ChkxMas.Checked = False Then
            ChkCom10.Checked = True
        End If
    End Sub

    Private Sub ChkUs_CheckedChanged(sender As Object, e As EventArgs) Handles ChkUs.CheckedChanged
        If ChkUs.Checked = True Then
            ChkB5.Checked = False
            ChkCom10.Checked = False
            ChkxMas.Checked = False
        End If

        If ChkCom10.Checked = False And ChkUs.Checked = False And ChkB5.Checked = False And ChkxMas.Checked = False Then
            ChkCom10.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other three handlers, this one re-checks ChkxMas itself when all four boxes end
    ''' up unchecked.
    ''' </summary>
    Private Sub ChkxMas_CheckedChanged(sender As Object, e As EventArgs) Handles ChkxMas.CheckedChanged
        If ChkxMas.Checked = True Then
            ChkB5.Checked = False
            ChkCom10.Checked = False
            ChkUs.Checked = False
        End If

        If ChkCom10.Checked = False And ChkUs.Checked = False And ChkB5.Checked = False And ChkxMas.Checked = False Then
            ChkxMas.Checked = True
        End If
    End Sub
End Class
