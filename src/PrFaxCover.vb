Imports System.IO
Imports C1.C1Preview

''' <summary>
''' Fax cover sheet: the company letterhead (as PrLetterH prints it), a FAX block with To, Attn,
''' Fax #, Phone #, From, Date, Pages and Re, then the message typed in RLetter.
''' </summary>
Public Class PrFaxCover
    ' The company logo, or Nothing when the data file has none.
    Private imgLogo As Image

    Private Sub PrFaxCover_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub PrFaxCover_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter acts as Tab everywhere except in the message, where it must still break the line.
        If e.KeyCode = Keys.Enter AndAlso Not RLetter.Focused Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrFaxCover_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtTo, "Name of the person or company the fax is sent to")
        ToolTip.SetToolTip(txtFax, "Fax number the fax is sent to")
        ToolTip.SetToolTip(txtPages, "Number of pages including this cover sheet")
        ToolTip.SetToolTip(RLetter, "Message printed below the fax details")
        SysVar.TSysValueTable.First()
        LoadSysLogoFile()
        If File.Exists(ReturnUserDataPath() & "Logo.Bmp") Then
            Dim FsLImage As New FileStream(ReturnUserDataPath() & "Logo.Bmp", FileMode.Open, FileAccess.Read)
            imgLogo = New Bitmap(System.Drawing.Bitmap.FromStream(FsLImage))
            FsLImage.Close()
        End If
        txtFrom.Text = SysVar.iUserName
        txtDate.Text = Format(Now.Date, "MMM dd, yyyy")
        txtPages.Text = "1"
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub PrintFax()
        Dim tbl As New RenderTable(Pdoc)
        Dim rFax As New RenderTable(Pdoc)
        Dim cAddress As String
        Dim aFax() As String = {"To:", txtTo.Text, "Attn:", txtAttn.Text, "Fax #:", txtFax.Text, "Phone #:", txtPhone.Text, _
                                "From:", txtFrom.Text, "Date:", txtDate.Text, "Pages:", txtPages.Text, "Re:", txtRe.Text}

        Pdoc.PageLayout.PageSettings.LeftMargin = ".4in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".4in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".4in"
        Pdoc.PageLayout.PageSettings.BottomMargin = ".4in"

        ' Company header, as in PrLetterH: logo beside the name, address, phone and e-mail lines.
        SysVar.TSysValueTable.First()
        Pdoc.PageLayout.PageHeader = tbl
        tbl.Style.Borders.Bottom = LineDef.Default
        tbl.Style.Spacing.Bottom = "3mm"
        tbl.Cols(0).SizingMode = TableSizingModeEnum.Auto
        If imgLogo IsNot Nothing Then
            Dim ImageLogo As New RenderImage(imgLogo)
            ImageLogo.Height = "2cm"
            tbl.Cells(0, 0).RenderObject = ImageLogo
            tbl.Cells(0, 0).SpanRows = 2
        End If
        tbl.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        tbl.Cells(0, 1).Text = GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        tbl.Cells(0, 1).Style.TextColor = Color.Red
        tbl.Cells(0, 1).Style.FontSize = 18
        tbl.Cells(0, 1).Style.FontUnderline = True
        cAddress = (GetStrData(SysVar.TSysValueTable, "Addr1").ToString.Trim & "   " & GetStrData(SysVar.TSysValueTable, "Addr2").ToString.Trim).Trim & "   " & _
            CityProv(GetStrData(SysVar.TSysValueTable, "City").ToString.Trim, GetStrData(SysVar.TSysValueTable, "Province").ToString.Trim, GetStrData(SysVar.TSysValueTable, "PostalCode").ToString.Trim)
        tbl.Cells(1, 1).Text = cAddress.Trim & vbCrLf & "Telephone " & ReturnPhoneFormat(GetStrData(SysVar.TSysValueTable, "Phone").ToString) & _
            "   FAX  " & ReturnPhoneFormat(GetStrData(SysVar.TSysValueTable, "Fax").ToString) & vbCrLf & _
            GetStrData(SysVar.TSysValueTable, "EMail").ToString.Trim & "   " & GetStrData(SysVar.TSysValueTable, "WebSite").ToString.Trim
        tbl.Cells(1, 1).Style.FontSize = 8
        tbl.Cells(1, 1).Style.FontItalic = True

        ' The FAX block: a title row, then two label/value pairs a row.
        rFax.Style.Spacing.Bottom = "5mm"
        rFax.Cells(0, 0).SpanCols = 4
        rFax.Cells(0, 0).Text = "FAX"
        rFax.Cells(0, 0).Style.FontSize = 24
        rFax.Cells(0, 0).Style.FontBold = True
        rFax.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        For i As Integer = 0 To 7
            rFax.Cells(1 + i \ 2, (i Mod 2) * 2).Text = aFax(i * 2)
            rFax.Cells(1 + i \ 2, (i Mod 2) * 2).Style.FontBold = True
            rFax.Cells(1 + i \ 2, (i Mod 2) * 2 + 1).Text = aFax(i * 2 + 1).Trim
        Next
        Pdoc.Body.Children.Add(rFax)
        Pdoc.Body.Children.Add(New RenderRichText(RLetter.Rtf))
    End Sub

    Private Sub TBPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBPreview.Click, TBPrint.Click
        Cursor.Current = Cursors.WaitCursor
        PrintFax()
        Pdoc.Generate()
        Dim Prv As New PreviewNew(Pdoc, "Print Fax Cover Sheet", sender Is TBPrint)
        If sender Is TBPrint Then Prv.Show(Me) Else Prv.ShowDialog(Me)
        Prv.Dispose()
        ' Cleared so the next run does not repeat this sheet.
        Pdoc.Clear()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub TBExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBExit.Click
        Me.Close()
    End Sub

    Private Sub TBEMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBEMail.Click
        If MsgBox("E-Mail in PDF format?", MsgBoxStyle.YesNo, "E-Mail Fax Cover Sheet") = MsgBoxResult.Yes Then
            Cursor.Current = Cursors.WaitCursor
            Dim Status As New frmStatus
            Status.Show("Creating PDF File.... Please wait.....")
            PrintFax()
            ' Always the same file in the user data folder; the EMail form is given the bare name.
            Pdoc.Export(ReturnUserDataPath().ToString & "FAXCOVER.PDF", True)
            Pdoc.Clear()
            Status.Dispose()

            ' The arguments follow the order the other callers of EMail use.
            Dim EMailForm As New EMail("", "Fax Cover Sheet Attached in PDF format", "FAXCOVER.PDF", "Re: " & txtRe.Text.Trim)
            EMailForm.ShowDialog()
            EMailForm.Dispose()
            Cursor.Current = Cursors.Default
        End If
    End Sub
End Class
