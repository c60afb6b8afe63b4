' Builds and shows a Customer Outstanding Balance report from the customer and invoice tables.
' Both the Preview and Print buttons call PrintOutList to fill Pdoc, generate it, hand it to a
' PreviewNew window and then clear it. PrintOutList walks customers in code or name order and sums
' each customer's qualifying "DUE" invoices. It writes one row per customer whose sum is nonzero,
' then a grand-total row. The two sort checkboxes clear each other, and the bad-debt checkbox
' decides whether bad-debt invoices count.
#Region " Imports "
Imports VB = Microsoft.VisualBasic
Imports VI = C1.C1Preview
#End Region

Public Class PrCustOut : Inherits System.Windows.Forms.Form

#Region " Form Events "

  ''' <summary>
  ''' Pdoc is released only here, so it is reused across any number of Preview and Print clicks
  ''' while the form is open.
  ''' </summary>
  Private Sub PrCustOut_FormClosing(sender As Object, _
                                    e As System.Windows.Forms.FormClosingEventArgs) _
                                    Handles MyBase.FormClosing
    Pdoc.Dispose()
    GC.Collect()

  End Sub

#End Region

#Region " Control Events "

  ''' <summary>
  ''' Turns Enter into Tab so the user can move between controls with Enter; marking the key handled
  ''' stops any default Enter action from also firing.
  ''' </summary>
  Private Sub PrCustOut_KeyDown(sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    If e.KeyCode = Keys.Enter Then
      e.Handled = True
      SendKeys.Send("{Tab}")
    End If
  End Sub

  Private Sub PrCustOut_Load(sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ToolTip.SetToolTip(btnExit, "Close and Exit Print Customer Outstanding Balance List")
    ToolTip.SetToolTip(btnPrint, "Print Customer Outstanding Balance List directly to Printer")
    ToolTip.SetToolTip(btnPreview, "Preview Customer Outstanding Balance List")
    ToolTip.SetToolTip(ChkCustId, "Check - To Sort Report by Customer Code")
    ToolTip.SetToolTip(ChkName, "Check - To Sort Report by Customer Name")
    ToolTip.SetToolTip(ChkBadDebt, "Include Invoices Marked as Bad Debt")
    Cursor.Current = Cursors.Default
  End Sub

  Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
    Me.Close()
    Return
  End Sub

  ''' <summary>
  ''' Buttons stay disabled while the report is built and previewed, so a second click cannot start
  ''' another build on the shared Pdoc.
  ''' </summary>
  Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
    Cursor.Current = Cursors.WaitCursor
    btnPreview.Enabled = False
    btnExit.Enabled = False
    btnPrint.Enabled = False
    PrintOutList() 'Print Outstanding Balance List
    pdoc.Generate()
    Dim Preview As New PreviewNew(Pdoc, "Print Customers with Outstanding Balance", False)
    Preview.ShowDialog(Me)
    Preview.Dispose()
    ' Clearing Pdoc lets the next click rebuild from an empty document rather than adding a second
    ' table to the body.
    pdoc.Clear()
    GC.Collect()
    btnPreview.Enabled = True
    btnExit.Enabled = True
    btnPrint.Enabled = True
    Cursor.Current = Cursors.Default

    Return
  End Sub

  ''' <summary>
  ''' Follows the same build, generate and clear sequence as Preview, but passes True as the last
  ''' PreviewNew argument and opens it with Show instead of ShowDialog.
  ''' </summary>
  Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
    Dim Preview As PreviewNew

    Cursor.Current = Cursors.WaitCursor
    btnPreview.Enabled = False
    btnExit.Enabled = False
    btnPrint.Enabled = False 'Disable Buttons
    Cursor.Current = Cursors.WaitCursor
    PrintOutList() 'Print Outstanding Balance List
    pdoc.Generate()
    Preview = New PreviewNew(pdoc, "Print Customers with outstanding Balance", True)
    Preview.Show(Me)
    Preview.Dispose()
    pdoc.Clear()
    GC.Collect()
    Me.Focus()
    Cursor.Current = Cursors.Default
    btnPreview.Enabled = True
    btnExit.Enabled = True
    btnPrint.Enabled = True

    Return
  End Sub

#End Region

#Region " Custom Codes "

  ''' <summary>
  ''' Header and detail tables are built fresh on each call and attached to Pdoc: the header as the
  ''' page header, the detail table in the body.
  ''' </summary>
  Private Sub PrintOutList()
    Dim RowCount As Integer = 0, Customer_Id As String = ""
    Dim Outstanding, Grand_Outstanding As Double
    Dim Table As New VI.RenderTable(Pdoc), Messg As String = ""
    Dim TableDetl As New VI.RenderTable(Pdoc), ProcCust As Boolean

    Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
    Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
    Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
    Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
    Pdoc.Style.FontName = "Times New Roman" 'Font Name
    ' Moves to the first system record, which supplies the company name for the title cell.
    TSysValueTable.First() 'Get System Table Values

    Pdoc.PageLayout.PageHeader = Table
    Table.Cols(0).SizingMode = VI.TableSizingModeEnum.Auto
    Table.Cols(1).SizingMode = VI.TableSizingModeEnum.Auto
    Table.Cols(2).SizingMode = VI.TableSizingModeEnum.Auto
    Table.Style.Spacing.Bottom = "2mm"
    Table.Cols(0).Style.TextAlignHorz = VI.AlignHorzEnum.Left
    Table.Cols(1).Style.TextAlignHorz = VI.AlignHorzEnum.Center
    Table.Cols(2).Style.TextAlignHorz = VI.AlignHorzEnum.Right

    Table.Cells(0, 0).SpanCols = 3
    'Company Name - Increase Title font size and underline style
    Table.Cells(0, 0).Style.TextAlignHorz = VI.AlignHorzEnum.Center
    Table.Cells(0, 0).Text = DBFOpen.GetStrData(TSysValueTable, "Company").ToString.Trim
    Table.Cells(0, 0).Style.FontSize = 12
    Table.Cells(0, 0).Style.FontBold = True
    Table.Cells(0, 0).Style.FontUnderline = True

    Table.Cells(1, 0).Text = "Date: " & VB.Format(VB.Now.Date, "MMM dd, yyyy")
    Table.Cells(1, 0).Style.FontSize = 10
    Table.Cells(1, 0).Style.FontBold = True

    'Report Title 
    Table.Cells(1, 1).Text = "OUTSTANDING SUMMARY BY CUSTOMER"
    Table.Cells(1, 1).Style.FontSize = 10
    Table.Cells(1, 1).Style.FontBold = True
    ' [PageNo] and [PageCount] are tags that the preview library replaces with the page numbers
    ' when the document is rendered.
    Table.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
    Table.Cells(1, 2).Style.FontSize = 10
    Table.Cells(1, 2).Style.FontBold = True

    'Headings
    TableDetl.Cells(0, 0).Text = "Customer Code"
    TableDetl.Cells(0, 1).Text = "Customer Name"
    TableDetl.Cells(0, 2).Text = "Telephone #"
    TableDetl.Cells(0, 3).Text = "Cellular #"
    TableDetl.Cells(0, 4).Text = "Contact"
    TableDetl.Cells(0, 5).Text = "Balance"

    RowCount = 0
    ' Marks row 0, the column headings, as a page header, so the headings repeat at the top of
    ' every page.
    TableDetl.RowGroups(0, 1).PageHeader = True 'Reconfigure group header to Repeat on Page Header

    'Setup Column Widths
    TableDetl.Cols(0).Width = 1.3
    TableDetl.Cols(1).Width = 2.2
    TableDetl.Cols(2).Width = 0.9
    TableDetl.Cols(3).Width = 0.9
    TableDetl.Cols(4).Width = 1.5
    TableDetl.Cols(5).Width = 1.1

    'Customize row style
    TableDetl.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
    TableDetl.Rows(0).Style.TextAlignVert = VI.AlignVertEnum.Center
    TableDetl.Rows(0).Style.TextAlignHorz = VI.AlignHorzEnum.Center
    TableDetl.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
    RowCount = 1
    'END HEADINGS

    Grand_Outstanding = 0

    lblMsg.Visible = True : lblMsg.Text = "Processing Invoice List..."
    lblMsg.Refresh()

    ' Customer code order is the default, so with neither checkbox ticked the report is still
    ' sorted by code; the name index replaces it only when ChkName is checked.
    TCustomerTable.ActiveIndex = "CUSTOMER_CUSTID"

    If ChkName.Checked Then
      TCustomerTable.ActiveIndex = "CUSTOMER_COMPANY"
    End If
    TCustomerTable.First()

    Do Until TCustomerTable.EndOfTable
      Dim InvoiceAmt As Double

      InvoiceAmt = 0
      Customer_Id = DBFOpen.GetStrData(TCustomerTable, "Cust_Id").ToString()

      TInvoiceTable.ActiveIndex = "INVOICE_STATUS"

      ' The search key pads the status as 'DUE ', while the loop below compares the trimmed value
      ' "DUE". Customers with no matching invoice skip straight to the next customer.
      If TInvoiceTable.Find("STATUS:'DUE ';CUST_ID:" & _
                             SysFunc.PrepareStr(Customer_Id.ToString), _
                             "INVOICE_STATUS", True, False) Then
        ' The scan stops at the first invoice whose status or customer differs, so it relies on
        ' the INVOICE_STATUS index keeping one customer's due invoices together.
        Do While Not TInvoiceTable.EndOfTable And _
        DBFOpen.GetStrData(TInvoiceTable, "Status").ToString().Trim() = "DUE" And _
        DBFOpen.GetStrData(TInvoiceTable, "Cust_Id").ToString().Trim() = Customer_Id.ToString.Trim()

          ' ProcCust is reset for every invoice, and any one of the three checks below can exclude
          ' that invoice.
          ProcCust = True

          '1. Exclude Bad Debts only when checkbox is not checked

          If Not ChkBadDebt.Checked Then
            If (DBFOpen.GetBooleanData(TInvoiceTable, "BadDebt")) Then ProcCust = False
          End If

          '2. Exclude open order
          If (DBFOpen.GetStrData(TInvoiceTable, "InvStat").ToString().Trim.ToUpper() = "OPEN") Then ProcCust = False

          '3. Exclude voided invoice
          If (DBFOpen.GetBooleanData(TInvoiceTable, "Void")) Then ProcCust = False

          If ProcCust = True Then
            InvoiceAmt = InvoiceAmt + DBFOpen.GetDoubleData(TInvoiceTable, "Outstand")
            ' The total is rounded to cents after each addition. For example, 10.005 plus 5.10
            ' gives 15.105, which is stored as 15.1 or 15.11 depending on binary representation
            ' and banker's rounding.
            InvoiceAmt = Math.Round(InvoiceAmt, 2)
          End If

          TInvoiceTable.Next()

        Loop
        ' Only customers with a zero sum are left out; a negative sum, such as a net credit, still
        ' prints a row.
        If InvoiceAmt <> 0 Then
          lblMsg.Text = "Processing Customer: " + Customer_Id.ToString.Trim()
          lblMsg.Refresh()

          TableDetl.Cells(RowCount, 0).Text = DBFOpen.GetStrData(TCustomerTable, "Cust_Id").ToString.Trim()
          TableDetl.Cells(RowCount, 1).Text = DBFOpen.GetStrData(TCustomerTable, "Company").ToString.Trim()
          TableDetl.Cells(RowCount, 2).Text = ReturnPhoneFormat(DBFOpen.GetStrData(TCustomerTable, "Phone").ToString)
          TableDetl.Cells(RowCount, 3).Text = ReturnPhoneFormat(DBFOpen.GetStrData(TCustomerTable, "CellNo").ToString)
          TableDetl.Cells(RowCount, 4).Text = DBFOpen.GetStrData(TCustomerTable, "Contact").ToString.Trim()
          ' The format gives, for example, 1234.5 as "$1,234.50" and 0.5 as "$0.50".
          TableDetl.Cells(RowCount, 5).Text = VB.Format(InvoiceAmt, "$###,###,##0.00")

          TableDetl.Cells(RowCount, 5).Style.TextAlignHorz = VI.AlignHorzEnum.Right
          TableDetl.Rows(RowCount).Style.Font = New Font("Times New Roman", 9, FontStyle.Regular)

          Grand_Outstanding = Grand_Outstanding + InvoiceAmt
          Grand_Outstanding = Math.Round(Grand_Outstanding, 2)

          RowCount = RowCount + 1

        End If

      End If
      TCustomerTable.Next()

    Loop
    'Print total
    TableDetl.Rows(RowCount).Style.BackColor = Color.FromArgb(225, 225, 225)
    RowCount = RowCount + 1

    ' The label spans the code and name columns, and the total goes in the Balance column.
    TableDetl.Cells(RowCount, 0).SpanCols = 2
    TableDetl.Cells(RowCount, 0).Text = " TOTAL Outstanding:"
    TableDetl.Cells(RowCount, 5).Text = VB.Format(Grand_Outstanding, "$###,###,##0.00")
    TableDetl.Cells(RowCount, 5).Style.TextAlignHorz = VI.AlignHorzEnum.Right
    TableDetl.Rows(RowCount).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)

    RowCount = RowCount + 1

    'Background color for empty row
    TableDetl.Rows(RowCount).Style.BackColor = Color.FromArgb(225, 225, 225)
    RowCount = RowCount + 1
    'END TOTAL

    'List Body
    TableDetl.CellStyle.FontSize = 9
    TableDetl.CellStyle.Padding.All = "1mm"
    TableDetl.Style.Borders.All = New VI.LineDef("1pt", Color.Black)
    TableDetl.Style.GridLines.All = New VI.LineDef("1pt", Color.Black)
    TableDetl.Style.GridLines.Horz = New VI.LineDef("1pt", Color.Black)
    TableDetl.Style.GridLines.Vert = New VI.LineDef("1pt", Color.Black)

    ' Only the detail table goes into the body; the header table was attached as the page header
    ' earlier.
    Pdoc.Body.Children.Add(TableDetl)
    TableDetl = Nothing : Table = Nothing : RowCount = 0 : Customer_Id = Nothing
    Outstanding = 0 : Grand_Outstanding = 0 : ProcCust = Nothing
    lblMsg.Visible = False
  End Sub

  ''' <summary>
  ''' Keeps the two sort checkboxes mutually exclusive. Unticking one does not tick the other, so
  ''' both can be unchecked, which gives code order.
  ''' </summary>
  Private Sub ChkCustId_CheckedChanged(sender As Object, e As EventArgs) Handles ChkCustId.CheckedChanged
    If ChkCustId.Checked = True Then
      ChkName.Checked = False
    End If
  End Sub

  Private Sub ChkName_CheckedChanged(sender As Object, e As EventArgs) Handles ChkName.CheckedChanged
    If ChkName.Checked = True Then
      ChkCustId.Checked = False
    End If
  End Sub
#End Region

End Class
