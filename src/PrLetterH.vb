' Implements a letter editor whose rich text box RLetter loads and saves letters as .LET files,
' and prints or e-mails them under a company letterhead. On load, Logo.Bmp from the user data path
' is copied into PBox. MakeHeader builds a page header from that image and from fields of
' SysVar.TSysValueTable. PrintLHead sets the margins, calls MakeHeader and adds the letter body to
' Pdoc. The print and e-mail paths both call PrintLHead and then Pdoc.Clear, so Pdoc is rebuilt
' from scratch for each output. cFileName carries the name of the last opened file into the save
' dialog.
Imports System.IO
Public Class PrLetterH
    ''' <summary>
    ''' Holds only the part of the opened path after its last backslash; an empty value makes
    ''' SaveRTFFile propose "Doc.LET".
    ''' </summary>
    Dim cFileName As String

    Private Sub PrLetterH_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
          Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub PrLetterH_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles Me.KeyDown
        ' Enter acts as Tab in every control except RLetter, where Enter must still insert line
        ' breaks.
        If Me.ActiveControl.Name.ToString.ToUpper <> "RLETTER" Then
            If e.KeyCode = Keys.Enter Then
                e.Handled = True
                SendKeys.Send("{Tab}")
            End If
        End If
    End Sub

    Private Sub PrLetterH_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cLogoFilePath As String
        Dim FsLImage As FileStream

        cLogoFilePath = SysFunc.ReturnUserDataPath().ToString

        ' Puts the system value table on its first record before LoadSysLogoFile runs and before
        ' MakeHeader reads fields from it.
        SysVar.TSysValueTable.First()
        LoadSysLogoFile()
        ' Logo.Bmp must exist in the user data path, because FileMode.Open throws if the file is
        ' missing.
        FsLImage = New FileStream(cLogoFilePath.ToString & "Logo.Bmp", FileMode.Open, FileAccess.Read)
        ' Image.FromStream needs its stream for the image's lifetime, so a separate Bitmap copy is
        ' made and the stream can then be closed.
        Using imgTmp As System.Drawing.Image = System.Drawing.Image.FromStream(FsLImage)
            PBox.Image = New System.Drawing.Bitmap(imgTmp)
        End Using
        FsLImage.Close()
        Cursor.Current = Cursors.Default

        cFileName = ""
        FsLImage = Nothing
        cLogoFilePath = Nothing

    End Sub

    ''' <summary>
    ''' Appends the letter to Pdoc, so each caller clears Pdoc afterwards; otherwise the next call
    ''' would add a second header and body.
    ''' </summary>
    Private Sub PrintLHead()
        Cursor.Current = Cursors.WaitCursor

        Pdoc.PageLayout.PageSettings.LeftMargin = ".4in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".4in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".4in"
        Pdoc.PageLayout.PageSettings.BottomMargin = ".4in"

        Call MakeHeader()

        ' Takes the editor's current RTF, so fonts chosen through the toolbar appear in the
        ' printed letter.
        Dim rr As New C1.C1Preview.RenderRichText(RLetter.Rtf)
        Pdoc.Body.Children.Add(rr)
        rr = Nothing

        Cursor.Current = Cursors.Default
    End Sub
    Private Sub MakeHeader()
        Dim tbl As C1.C1Preview.RenderTable
        Dim ImageLogo As C1.C1Preview.RenderImage

        Dim cCityProv As String
        Dim cAddress As String
        Dim cPhone As String
        Dim cEMail As String
        Dim cWebSite As String

        'Add global report header
        tbl = New C1.C1Preview.RenderTable(Pdoc)
        ' Assigning the table as PageHeader repeats it at the top of every page.
        Pdoc.PageLayout.PageHeader = tbl
        tbl.Style.Borders.Bottom = C1.C1Preview.LineDef.Default
        tbl.Style.Spacing.Bottom = "3mm"
        tbl.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        tbl.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        tbl.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tbl.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tbl.Style.MeasureTrailingSpaces = True

        ImageLogo = New C1.C1Preview.RenderImage(PBox.Image)
        ImageLogo.Height = "2cm"
        tbl.Cells(0, 0).RenderObject = ImageLogo
        ' The logo fills column 0 across four rows. Row 0 of column 1 holds the company name, and
        ' rows 1 to 3 of column 1 hold the contact block.
        tbl.Cells(0, 0).SpanRows = 4

        tbl.Cells(0, 1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tbl.Cells(0, 1).Text = GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        tbl.Cells(0, 1).Style.TextColor = Color.Red
        tbl.Cells(0, 1).Style.FontSize = 18
        tbl.Cells(0, 1).Style.FontUnderline = True

        cCityProv = ""
        cAddress = ""
        cPhone = ""
        cEMail = ""
        cWebSite = ""

        cAddress = GetStrData(SysVar.TSysValueTable, "Addr1").ToString.Trim
        ' Addr2 is added with three spaces only when it is not blank; for example, "12 Main St"
        ' and "Unit 4" give "12 Main St   Unit 4".
        If GetStrData(SysVar.TSysValueTable, "Addr2").ToString.Trim.Length > 0 Then
            cAddress = cAddress.ToString & "   " & GetStrData(SysVar.TSysValueTable, "Addr2").ToString.Trim
        End If
        ' The city and province text is appended only when CityProv returns something that is not
        ' blank after trimming.
        cCityProv = CityProv(GetStrData(SysVar.TSysValueTable, "City").ToString.Trim, GetStrData(SysVar.TSysValueTable, "Province").ToString.Trim, GetStrData(SysVar.TSysValueTable, "PostalCode").ToString.Trim)
        If cCityProv.ToString.Trim.Length > 0 Then
            cAddress = cAddress.ToString.Trim & "   " & cCityProv.ToString.Trim
        End If

        ' The "Telephone" label is always written, even with an empty phone field; the fax part is
        ' added only when a fax number exists.
        cPhone = "Telephone " & ReturnPhoneFormat(GetStrData(SysVar.TSysValueTable, "Phone").ToString)
        If GetStrData(SysVar.TSysValueTable, "Fax").ToString.Trim.Length > 0 Then
            cPhone = cPhone.ToString & "   FAX  " & ReturnPhoneFormat(GetStrData(SysVar.TSysValueTable, "Fax").ToString)
        End If
        If GetStrData(SysVar.TSysValueTable, "EMail").ToString.Trim.Length > 0 Then
            cEMail = GetStrData(SysVar.TSysValueTable, "EMail").ToString.Trim
        End If
        If GetStrData(SysVar.TSysValueTable, "WebSite").ToString.Trim.Length > 0 Then
            cWebSite = GetStrData(SysVar.TSysValueTable, "WebSite").ToString.Trim
        End If
        cEMail = cEMail.ToString.Trim

        tbl.Cells(1, 1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        ' Produces five lines: address, phones, a spacer line, e-mail and website; a blank field
        ' leaves an empty line in its place.
        tbl.Cells(1, 1).Text = cAddress.ToString & vbCrLf & cPhone.ToString & vbCrLf & " " & vbCrLf & cEMail.ToString & _
            vbCrLf & cWebSite.ToString
        tbl.Cells(1, 1).Style.FontSize = 8
        tbl.Cells(1, 1).SpanRows = 3
        tbl.Cells(1, 1).Style.FontItalic = True
        tbl.Cells(1, 1).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center

        tbl = Nothing
        ImageLogo = Nothing

        cPhone = Nothing
        cAddress = Nothing
        cCityProv = Nothing
        cEMail = Nothing
    End Sub

    Private Sub TSMenu_ItemClicked(ByVal sender As System.Object, _
         ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) _
        Handles TSMenu.ItemClicked
        Dim oItem As ToolStripItem

        oItem = e.ClickedItem

        ' The item name is matched after trimming and upper-casing; a name that matches no case
        ' does nothing.
        Select Case oItem.Name.ToString.TrimEnd.ToUpper
            Case "TBOPENFILE"
                Call OpenRTFFile()

            Case "TBSAVE"
                Call SaveRTFFile()

            Case "TBFONTS"
                If FontShow.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' The chosen font applies only to the current selection in RLetter.
                    RLetter.SelectionFont = FontShow.Font
                End If
                RLetter.Show()
                RLetter.Focus()

            Case "TBPRINT"
                Cursor.Current = Cursors.WaitCursor

                Call PrintLHead()

                ' Generate lays out the pages before the preview gets Pdoc, and Clear empties Pdoc
                ' for the next print.
                Pdoc.Generate()

                Dim Prv As PreviewNew
                Prv = New PreviewNew(Pdoc, "Print Letter Head", True)
                Prv.Show(Me)
                Prv.Dispose()
                Pdoc.Clear()

                GC.Collect()
                Me.Focus()
                Cursor.Current = Cursors.Default

            Case "TBEMAIL"
                Call EMailDoc()

            Case "TBEXIT"
                Me.Close()

        End Select

    End Sub

    Private Sub EMailDoc()
        Dim cToAdr As String
        Dim cSubject As String
        Dim cBody As String
        Dim EMailForm As EMail
        Dim Status As frmStatus

        If MsgBox("E-Mail in PDF format?", MsgBoxStyle.YesNo, "E-Mail Document") = MsgBoxResult.Yes Then

            Cursor.Current = Cursors.WaitCursor

            Status = New frmStatus
            Status.Show("Creating PDF File.... Please wait.....")

            Cursor.Current = Cursors.WaitCursor
            Call PrintLHead()
            Cursor.Current = Cursors.WaitCursor
            ' Writes the PDF to the fixed name LETDOC.PDF in the user data path, replacing any
            ' earlier file; the e-mail form receives only the bare file name.
            Pdoc.Export(ReturnUserDataPath().ToString & "LETDOC.PDF", True)
            Pdoc.Clear()

            Status.Dispose()

            cToAdr = ""
            Cursor.Current = Cursors.WaitCursor
            cBody = "Document Attached in PDF format"
            cSubject = "Re: Document"
            EMailForm = New EMail(cToAdr.ToString, cBody.ToString, "LETDOC.PDF", cSubject.ToString)

            EMailForm.ShowDialog()
            EMailForm.Dispose()
            Cursor.Current = Cursors.Default

            cBody = Nothing
            cSubject = Nothing
            cToAdr = Nothing

            GC.Collect()
        End If

    End Sub

    Private Sub OpenRTFFile()

        cFileName = ""
        OpenFileDialog.Filter = "Letter|*.LET"
        OpenFileDialog.Title = "Open Text File"
        ' Uses iDataFilePath without its first character as the starting folder.
        OpenFileDialog.InitialDirectory = iDataFilePath.ToString.Substring(1, iDataFilePath.ToString.Length - 1)

        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            RLetter.LoadFile(OpenFileDialog.FileName)

            Dim cTmpFile As String
            Dim x As Integer

            cTmpFile = ""
            cTmpFile = OpenFileDialog.FileName.ToString
            x = cTmpFile.ToString.Trim.Length
            ' Scans backwards for the last backslash; "C:\Data\Smith.LET" gives "Smith.LET". A
            ' path with no backslash leaves cFileName empty.
            While x >= 1
                If Mid(cTmpFile, x, 1) = "\" Then
                    cFileName = Mid(cTmpFile, x + 1)
                    Exit While
                End If
                x = x - 1
            End While
            cTmpFile = Nothing
            x = 0
        End If

    End Sub
    Private Sub SaveRTFFile()

        SaveFileDialog.Filter = "Letter|*.LET"
        SaveFileDialog.Title = "Save Text File"
        SaveFileDialog.InitialDirectory = iDataFilePath.ToString.Substring(1, iDataFilePath.ToString.Length - 1)
        cFileName = cFileName.ToString.Trim
        ' Suggests the last opened name, otherwise "Doc.LET".
        If cFileName.ToString.Length > 0 Then
            SaveFileDialog.FileName = cFileName.ToString
        Else
            SaveFileDialog.FileName = "Doc.LET"
        End If
        ' Saves only on OK with a name that is not empty; RichTextBox.SaveFile with a path writes
        ' RTF.
        If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso SaveFileDialog.FileName <> "" Then
            RLetter.SaveFile(SaveFileDialog.FileName.ToString)
        End If

    End Sub
End Class
