' Builds a customer Christmas list as a C1 preview document and shows it in a PreviewNew dialog,
' either for preview or for direct printing. Both button handlers follow the same order: disable
' the buttons, call PrintCustList to fill the shared Pdoc, call Generate, show the dialog, then
' call Clear and re-enable the buttons. PrintCustList adds a three-column page header and a
' customer table to Pdoc. The table holds one row for each customer flagged XMas, optional address
' rows, and a total row. Pdoc is disposed when the form closes, so after that the form cannot
' build another document.
Option Strict Off
Option Explicit On


Public Class Prxmas

    Private Sub Prxmas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'CLEAN UP
        Pdoc.Dispose() : GC.Collect()
    End Sub

    Private Sub Prxmas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'set KeyPreview True to capture in form
        If e.KeyCode = Keys.Enter Then
            ' Setting Handled suppresses the normal Enter handling, and the sent Tab moves focus
            ' to the next control in tab order.
            e.Handled = True : SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub Prxmas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '*** Set Form Controls Tooltips
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Customer X-Mas List")
        ToolTip.SetToolTip(btnPrint, "Print Customer X-Mas List directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Customer X-Mas List")
        ToolTip.SetToolTip(ChkDet, "Print Customer Detail. Multiple lines per customer. eg Name, Address ..")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Cursor.Current = Cursors.WaitCursor
        ' The buttons stay disabled until the dialog is closed and Pdoc is cleared, so a second
        ' click cannot start another build into the same Pdoc.
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        PrintCustList()  '--Print 

        Pdoc.Generate()
        ' The third argument is the only difference between this handler and btnPrint_Click, which
        ' passes True.
        Dim Dialog As New PreviewNew(Pdoc, "Print Customer X-Mas List", False)
        Dialog.ShowDialog(Me)
        Dialog.Dispose()
        ' Clear empties the document that PrintCustList filled. Without it, the next click would
        ' add a second customer table to the body.
        Pdoc.Clear() : GC.Collect()
        Me.Focus()
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        Cursor.Current = Cursors.WaitCursor

        PrintCustList()  '--Print 
        Pdoc.Generate()
        Dim Dialog As New PreviewNew(Pdoc, "Print Customer X-Mas List", True)
        Dialog.ShowDialog(Me)
        Dialog.Dispose()
        Pdoc.Clear() : GC.Collect()
        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
    End Sub

    ''' <summary>
    ''' Fills Pdoc from two tables: TSysValueTable supplies the company name and TCustomerTable
    ''' supplies the rows. IRowNo always points at the next free row of Thdr, so each row written
    ''' must increment it.
    ''' </summary>
    Private Sub PrintCustList()
        Dim IRowNo As Integer = 0
        Dim StrCityProv As String = ""
        Cursor.Current = Cursors.WaitCursor
        Dim T1 As New C1.C1Preview.RenderTable(Pdoc)
        Dim Thdr As New C1.C1Preview.RenderTable(Pdoc)
        ' Margins are given as strings with units, here three tenths of an inch on each side.
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        '-GET SYSTEM VALULES
        TSysValueTable.First()


        '------------------------------------------------------------------------
        'For T1 TABLE ONLY
        'PAGE TOP HEADER : PRINTING HEADER
        Pdoc.PageLayout.PageHeader = T1
        ' Star sizing shares the page width equally among the three header columns.
        T1.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Star
        T1.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Star
        T1.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Star
        T1.Style.Spacing.Bottom = "2mm"
        T1.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Near
        T1.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        T1.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Far
        ''
        'FIRST ROW
        T1.Cells(0, 0).SpanCols = 3
        T1.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        ' The company name is read from whichever system row First positioned on.
        T1.Cells(0, 0).Text = GetStrData(TSysValueTable, "Company").ToString().Trim
        T1.Cells(0, 0).Style.FontSize = 12 : T1.Cells(0, 0).Style.FontBold = True : T1.Cells(0, 0).Style.FontUnderline = True
        ''SECOND ROW
        T1.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        T1.Cells(1, 0).Style.FontSize = 10 : T1.Cells(1, 0).Style.FontBold = True
        T1.Cells(1, 1).Text = "CUSTOMER X-Mas LIST"
        T1.Cells(1, 1).Style.FontSize = 10 : T1.Cells(1, 1).Style.FontBold = True
        ' [PageNo] and [PageCount] are tags that C1 preview replaces with real numbers when
        ' Generate runs.
        T1.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        T1.Cells(1, 2).Style.FontSize = 10 : T1.Cells(1, 2).Style.FontBold = True


        '------------------------------------------------------------------------
        'HEADER TABLE - THDR
        '------------------------------------------------------------------------
        Thdr.Cells(0, 0).Text = "Customer Code"
        Thdr.Cells(0, 1).Text = "Customer Name"
        Thdr.Cells(0, 2).Text = "Telephone #"
        Thdr.Cells(0, 3).Text = "Cellular #"
        Thdr.Cells(0, 4).Text = "FAX #"
        Thdr.Cells(0, 5).Text = "Contact"
        ''

        IRowNo = 0
        ' Marks row 0 as a repeating header, so the column titles appear at the top of every page
        ' the table covers.
        Thdr.RowGroups(0, 1).PageHeader = True

        ' The six widths add up to 8.3 and set the proportions of the customer table.
        Thdr.Cols(0).Width = 1.4
        Thdr.Cols(1).Width = 2.4
        Thdr.Cols(2).Width = 1
        Thdr.Cols(3).Width = 1
        Thdr.Cols(4).Width = 1
        Thdr.Cols(5).Width = 1.5

        'Bold AND BACK COLOR FROM ROW 0-0 THRU 0-5


        Thdr.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        Thdr.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        Thdr.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        Thdr.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        ''
        IRowNo = 1

        Dim LngTotCust As Long = 0  'total customers


        '------------------------------------------------------------------------
        'READ CUSTOMER
        '------------------------------------------------------------------------
        TCustomerTable.ActiveIndex = "CUSTOMER_COMPANY"
        ' Every customer is visited in CUSTOMER_COMPANY index order. The XMas filter is applied
        ' inside the loop, not by the index.
        TCustomerTable.First()
        Do Until TCustomerTable.EndOfTable
            'Print only Customer  X-Mas list True=Yes
            If GetBooleanData(TCustomerTable, "XMas") = True Then
                ' LngTotCust counts only printed customers, not every row of the table.
                LngTotCust = LngTotCust + 1
                Thdr.Cells(IRowNo, 0).Text = GetStrData(TCustomerTable, "Cust_Id").ToString().Trim()
                Thdr.Cells(IRowNo, 1).Text = GetStrData(TCustomerTable, "Company").ToString().Trim()
                Thdr.Cells(IRowNo, 2).Text = ReturnPhoneFormat(GetStrData(TCustomerTable, "Phone").ToString)
                Thdr.Cells(IRowNo, 3).Text = ReturnPhoneFormat(GetStrData(TCustomerTable, "CellNo").ToString)
                Thdr.Cells(IRowNo, 4).Text = ReturnPhoneFormat(GetStrData(TCustomerTable, "Fax").ToString)
                Thdr.Cells(IRowNo, 5).Text = GetStrData(TCustomerTable, "Contact").ToString().Trim()
                Thdr.Rows(IRowNo).Style.Font = New Font("Times New Roman", 9, FontStyle.Regular)
                IRowNo = IRowNo + 1

                ' Detail rows put text only in column 1, under the name. Blank address parts add
                ' no row. For example, a customer with Addr1 filled, Addr2 blank and a city gets
                ' three rows: the main row, Addr1, and the city line.
                If ChkDet.Checked = True Then   'list detail ?
                    If GetStrData(TCustomerTable, "Addr1").ToString().Trim.Length > 0 Then
                        Thdr.Cells(IRowNo, 1).Text = GetStrData(TCustomerTable, "Addr1").ToString().Trim()
                        Thdr.Rows(IRowNo).Style.Font = New Font("Times New Roman", 9, FontStyle.Regular)
                        IRowNo = IRowNo + 1
                    End If

                    If GetStrData(TCustomerTable, "Addr2").ToString().Trim.Length > 0 Then
                        Thdr.Cells(IRowNo, 1).Text = GetStrData(TCustomerTable, "Addr2").ToString().Trim()
                        Thdr.Rows(IRowNo).Style.Font = New Font("Times New Roman", 9, FontStyle.Regular)
                        IRowNo = IRowNo + 1
                    End If
                    'Print City, state ,zip
                    StrCityProv = CityProv(GetStrData(TCustomerTable, "City").ToString(), GetStrData(TCustomerTable, "Province").ToString(), GetStrData(TCustomerTable, "PostalCode").ToString())
                    StrCityProv = StrCityProv.ToString().Trim()

                    ' The city line is written only when the combined CityProv result is non-empty
                    ' after trimming.
                    If StrCityProv.ToString().Length > 0 Then
                        Thdr.Cells(IRowNo, 1).Text = StrCityProv.ToString.Trim()
                        Thdr.Rows(IRowNo).Style.Font = New Font("Times New Roman", 9, FontStyle.Regular)
                        IRowNo = IRowNo + 1
                    End If
                End If


            End If

            '--JUMP TO NEXT CUSTOMER
            TCustomerTable.Next()
        Loop

        ' After the loop IRowNo is the first unused row, so this leaves an empty grey separator
        ' row. With no flagged customers it sits directly under the title row, and the total then
        ' reads 0.
        Thdr.Rows(IRowNo).Style.BackColor = Color.FromArgb(225, 225, 225)
        IRowNo = IRowNo + 1

        '---PRINT TOTAL
        Thdr.Cells(IRowNo, 0).Text = " TOTAL:"
        ' The format adds thousands separators and always shows at least one digit. For example,
        ' 1234 becomes "1,234" and 0 becomes "0".
        Thdr.Cells(IRowNo, 1).Text = "Total Customers: " & Format(LngTotCust, "###,###,##0")
        Thdr.Rows(IRowNo).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        IRowNo = IRowNo + 1
        ' A second empty grey row closes the table below the total.
        Thdr.Rows(IRowNo).Style.BackColor = Color.FromArgb(225, 225, 225)
        IRowNo = IRowNo + 1


        'A render object can be accessed directly through the layout sections, 
        'and in this case it will provide an easy way to manipulate properties such as fonts, cell styles, etc.
        'The following code tells filled table Report to present a single-line border on all four sides of each cell, 
        'and to add grid lines to the table:
        '
        Thdr.CellStyle.FontSize = 9
        ' These styles are applied after filling and affect every cell, so rows added above pick
        ' them up.
        Thdr.CellStyle.Padding.All = "1mm"
        ' Borders draw the outer frame, and the grid lines draw the lines between cells.
        Thdr.Style.Borders.All = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)
        Thdr.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)
        Thdr.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)
        Thdr.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)

        ' Only Thdr goes into the body. T1 reaches the document through PageLayout.PageHeader.
        Pdoc.Body.Children.Add(Thdr)
        '
        Thdr = Nothing
        ' Clearing the locals releases only these references. Pdoc still holds both tables until
        ' Clear is called.
        T1 = Nothing
        IRowNo = 0 : StrCityProv = Nothing : LngTotCust = 0
    End Sub


End Class
