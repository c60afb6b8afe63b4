Imports C1.Win.C1TrueDBGrid

''' <summary>Tables and System jobs: detail types, payment types, employees, password, taxes, licence,
''' new data file, compact, and the global code changes with their look-ups.</summary>
Public Class TablesTests
    ''' <summary>
    ''' Selects the grid row whose first column holds the code, the same column Codes reads; the
    ''' later reads through Bookmark depend on this row being current.
    ''' </summary>
    Private Shared Sub Pick(g As C1TrueDBGrid, code As String)
        g.Row = Codes(g).IndexOf(code)
    End Sub

    ' Shows the dialog modally while drive fills it in, as the user would.
    Private Shared Function Dialog(Of T As Form)(f As T, drive As Action(Of T)) As DialogResult
        ' Watch is called before ShowDialog, and the handler is set before it too, because
        ' ShowDialog blocks until drive has closed the form.
        MsgBoxes.Watch()
        ' The handler gets the opened window as a Form, and the cast lets drive use the dialog's
        ' own controls.
        MsgBoxes.OnDialog = Sub(d) drive(CType(d, T))
        Return f.ShowDialog()
    End Function

    ''' <summary>
    ''' Gives the column names of the DataGridView inside the grid, comma-joined in the order the
    ''' user sees them. For example, "A,B,CITY" becomes "A,CITY,B" once CITY's DisplayIndex is set
    ''' to 1.
    ''' </summary>
    Private Shared Function Columns(g As C1TrueDBGrid) As String
        Dim inner = g.Controls.OfType(Of DataGridView).First()
        ' Sorting by DisplayIndex matters because moving a column changes only DisplayIndex, not
        ' the column's place in the Columns collection.
        Return String.Join(",", inner.Columns.Cast(Of DataGridViewColumn).OrderBy(Function(c) c.DisplayIndex).Select(Function(c) c.Name))
    End Function

    ''' <summary>
    ''' Add, edit and delete on one detail type. Each OnDialog handler is set before the button that
    ''' opens EditInvType, so it fills in the dialog that button shows.
    ''' </summary>
    <Fact>
    Public Sub InvoiceDetailTypesAreAddedEditedAndDeleted()
        TestData.NewDataFile()
        Dim f = Shown(New FrmInvType)
        MsgBoxes.OnDialog = Sub(d As EditInvType)
                                d.txtInvType.Text = "LABOUR"
                                d.txtDescript.Text = "Labour"
                                ' ValidateChildren runs the field validation a user would trigger
                                ' by tabbing out, before Save is clicked.
                                d.ValidateChildren()
                                d.btnSave.PerformClick()
                            End Sub
        f.btnAdd.PerformClick()
        Assert.Contains("LABOUR", Codes(f.DbGInvType))
        Pick(f.DbGInvType, "LABOUR")
        ' For the edit, only the description is changed. The code stays LABOUR, so the row can
        ' still be found by it.
        MsgBoxes.OnDialog = Sub(d As EditInvType)
                                d.txtDescript.Text = "Labour hours"
                                d.btnSave.PerformClick()
                            End Sub
        f.btnEdit.PerformClick()
        ' LABOUR is picked again after the edit, so that Bookmark points at LABOUR's row before
        ' column 1, the description, is read.
        Pick(f.DbGInvType, "LABOUR")
        Assert.Equal("Labour hours", f.DbGInvType(f.DbGInvType.Bookmark, 1).ToString.Trim)
        f.btnDel.PerformClick()
        Assert.DoesNotContain("LABOUR", Codes(f.DbGInvType))
        Assert.Contains("Invoice Detail Type Record Deleted!", MsgBoxes.AllText())
        f.Close()
    End Sub

    ''' <summary>
    ''' PARTS is put both in the type table and on a detail row. This makes the add a duplicate and
    ''' the delete a type still in use.
    ''' </summary>
    <Fact>
    Public Sub DetailTypeDuplicateIsRefusedAndTypeInUseIsNotDeleted()
        TestData.NewDataFile()
        AddRow(SysVar.TInvTypeTable, "InvType", "PARTS", "Descript", "Parts")
        AddRow(SysVar.TInvDetTable, "DetType", "PARTS")
        Dim f = Shown(New FrmInvType)
        MsgBoxes.OnDialog = Sub(d As EditInvType)
                                d.txtInvType.Text = "PARTS"
                                ' The duplicate message comes from validating the typed code,
                                ' before any save; the dialog is then cancelled.
                                d.ValidateChildren()
                                d.btnCancel.PerformClick()
                            End Sub
        f.btnAdd.PerformClick()
        Assert.Contains("Invoice Detail Type Already on File", MsgBoxes.AllText())
        Pick(f.DbGInvType, "PARTS")
        f.btnDel.PerformClick()
        Assert.Contains("Linked to Invoice Detail Records. Cannot Delete!", MsgBoxes.AllText())
        ' The refused delete must leave PARTS in the grid.
        Assert.Contains("PARTS", Codes(f.DbGInvType))
        f.Close()
    End Sub

    ''' <summary>
    ''' CHEQUE is never added here, so the check that it survives relies on it already being in the
    ''' fresh NEWSET copy.
    ''' </summary>
    <Fact>
    Public Sub PaymentTypesAreAddedEditedAndDeleted()
        TestData.NewDataFile()
        Dim f = Shown(New FrmPayType)
        MsgBoxes.OnDialog = Sub(d As EditPayType)
                                d.txtPayType.Text = "VISA"
                                d.txtDescription.Text = "Visa"
                                d.ValidateChildren()
                                d.btnSave.PerformClick()
                            End Sub
        f.btnAdd.PerformClick()
        Pick(f.DbGPType, "VISA")
        MsgBoxes.OnDialog = Sub(d As EditPayType)
                                d.txtDescription.Text = "Visa card"
                                d.btnSave.PerformClick()
                            End Sub
        f.btnEdit.PerformClick()
        Pick(f.DbGPType, "VISA")
        ' Column 1 holds the payment description, read from the row that Pick made current.
        Assert.Equal("Visa card", f.DbGPType(f.DbGPType.Bookmark, 1).ToString.Trim)
        f.btnDel.PerformClick()
        Assert.DoesNotContain("VISA", Codes(f.DbGPType))
        Assert.Contains("CHEQUE", Codes(f.DbGPType))
        f.Close()
    End Sub

    ''' <summary>
    ''' CHEQUE is used by a receipt and CASH by a payables payment, so each delete is refused with
    ''' its own message.
    ''' </summary>
    <Fact>
    Public Sub PaymentTypeDuplicateIsRefusedAndTypeInUseIsNotDeleted()
        TestData.NewDataFile()
        AddRow(SysVar.TPayTypeTable, "PayType", "CASH", "Description", "Cash")
        AddRow(SysVar.TReceiptsTable, "PayType", "CHEQUE")
        AddRow(SysVar.TPayCashTable, "PayType", "CASH")
        Dim f = Shown(New FrmPayType)
        MsgBoxes.OnDialog = Sub(d As EditPayType)
                                d.txtPayType.Text = "CASH"
                                d.ValidateChildren()
                                d.btnCancel.PerformClick()
                            End Sub
        f.btnAdd.PerformClick()
        Assert.Contains("Payment Type Already on File", MsgBoxes.AllText())
        Pick(f.DbGPType, "CHEQUE")
        f.btnDel.PerformClick()
        Assert.Contains("Linked to Receipts Records. Cannot Delete!", MsgBoxes.AllText())
        Pick(f.DbGPType, "CASH")
        f.btnDel.PerformClick()
        Assert.Contains("Linked to Payables Payment Records. Cannot Delete!", MsgBoxes.AllText())
        ' Only CASH and CHEQUE are kept and then sorted, so other payment types in the data file
        ' do not affect the comparison.
        Assert.Equal({"CASH", "CHEQUE"}, Codes(f.DbGPType).Where(Function(c) c = "CASH" Or c = "CHEQUE").OrderBy(Function(c) c))
        f.Close()
    End Sub

    ''' <summary>
    ''' The phone is typed in its masked form, but the digits alone are expected in the table:
    ''' "(555) 123-4567" is stored as "5551234567". An empty birth date is stored as null.
    ''' </summary>
    <Fact>
    Public Sub EmployeesAreFoundAddedAndEdited()
        TestData.NewDataFile()
        AddRow(SysVar.TEmployeeTable, "EmpCode", "E2", "LastName", "JONES", "FirstName", "Ann")
        Dim f = Shown(New FrmEmployee)
        MsgBoxes.OnDialog = Sub(d As EmpEdit)
                                d.txtEmpCode.Text = "E1"
                                d.txtLastName.Text = "SMITH"
                                d.txtFirstName.Text = "Bob"
                                d.TdbPhone.Text = "(555) 123-4567"
                                d.C1DStartDate.Text = New Date(2020, 3, 4).ToShortDateString()
                                d.C1DBirthDate.Text = ""
                                d.ValidateChildren()
                                d.btnSave.PerformClick()
                            End Sub
        f.btnAdd.PerformClick()
        Assert.Equal("E1", f.DbGEmp(f.DbGEmp.Bookmark, 0).ToString.Trim)
        ' Key pads E1 to 20 characters and quotes it, matching how the EMPLOYEE_EMPCODE index is
        ' searched.
        Assert.True(SysVar.TEmployeeTable.Find("EMPCODE:" & Key("E1"), "EMPLOYEE_EMPCODE", False, False))
        Assert.Equal("5551234567", DBFOpen.GetStrData(SysVar.TEmployeeTable, "Phone").Trim)
        Assert.Equal(New Date(2020, 3, 4), CDate(SysVar.TEmployeeTable.Get("StartDate").Value))
        Assert.True(SysVar.TEmployeeTable.Get("BirthDate").IsNull)
        MsgBoxes.OnDialog = Sub(d As EmpEdit)
                                ' When the record is reopened, the stored digits are shown in the
                                ' mask again and the start date is read back.
                                Assert.Equal("(555) 123-4567", d.TdbPhone.Text)
                                Assert.Equal(New Date(2020, 3, 4), CDate(d.C1DStartDate.Value))
                                d.txtFirstName.Text = "Robert"
                                d.btnSave.PerformClick()
                            End Sub
        f.btnEdit.PerformClick()
        ' Column 2 of the employee grid is the first name.
        Assert.Equal("Robert", f.DbGEmp(f.DbGEmp.Bookmark, 2).ToString.Trim)
        f.txtSchCode.Text = "E2"
        f.ValidateChildren()
        ' A code search shows only the matching employee.
        Assert.Equal({"E2"}, Codes(f.DbGEmp))
        ' The code box still holds E2, yet E1 is expected. A name search for "smi" in lower case
        ' finds SMITH, so the name search decides the result in place of the code filter.
        f.txtSchName.Text = "smi"
        f.ValidateChildren()
        Assert.Equal({"E1"}, Codes(f.DbGEmp))
        f.Close()
    End Sub

    ''' <summary>
    ''' E1 is linked through a customer and E2 through an invoice, so each delete is refused for a
    ''' different table.
    ''' </summary>
    <Fact>
    Public Sub EmployeeInUseIsNotDeleted()
        TestData.NewDataFile()
        AddRow(SysVar.TEmployeeTable, "EmpCode", "E1", "LastName", "SMITH")
        AddRow(SysVar.TEmployeeTable, "EmpCode", "E2", "LastName", "JONES")
        AddRow(SysVar.TCustomerTable, "Cust_Id", "C1", "Company", "ACME", "EmpCode", "E1")
        AddRow(SysVar.TInvoiceTable, "Cust_Id", "C1", "EmpCode", "E2")
        Dim f = Shown(New FrmEmployee)
        Pick(f.DbGEmp, "E1")
        f.btnDel.PerformClick()
        Pick(f.DbGEmp, "E2")
        f.btnDel.PerformClick()
        Assert.Contains("Linked to Customer Records. Cannot Delete!", MsgBoxes.AllText())
        Assert.Contains("Linked to Invoice Records. Cannot Delete!", MsgBoxes.AllText())
        Assert.Equal({"E1", "E2"}, Codes(f.DbGEmp).OrderBy(Function(c) c))
        f.Close()
    End Sub

    ''' <summary>
    ''' Moving CITY changes the order, and closing the form asks about saving the grid layout.
    ''' Reopening must show the moved order.
    ''' </summary>
    <Fact>
    Public Sub MovedEmployeeColumnIsSavedAndComesBack()
        TestData.NewDataFile()
        Dim f = Shown(New FrmEmployee)
        Dim before = Columns(f.DbGEmp)
        f.DbGEmp.Controls.OfType(Of DataGridView).First().Columns("CITY").DisplayIndex = 1
        Dim moved = Columns(f.DbGEmp)
        Assert.NotEqual(before, moved)
        f.Close()
        Assert.Contains("Grid Layout changed. Save Changes?", MsgBoxes.AllText())
        Dim again = Shown(New FrmEmployee)
        Assert.Equal(moved, Columns(again.DbGEmp))
        again.Close()
        ' After the reopen, closing must raise no message at all, so the reloaded layout counts as
        ' unchanged.
        Assert.Empty(MsgBoxes.Texts)
    End Sub

    <Fact>
    Public Sub PasswordChangeNeedsTheCurrentPassword()
        TestData.NewDataFile()
        ' Every attempt enters "secret" twice as the new password, so only the current password
        ' differs between the two runs.
        Dim fill = Sub(d As ChgPass, old As String)
                       d.txtPassword.Text = old
                       d.txtNewPassword.Text = "secret"
                       d.txtRetype.Text = "secret"
                       d.btnLogin.PerformClick()
                   End Sub
        Dim afterWrong As DialogResult
        Dialog(New ChgPass, Sub(d)
                                fill(d, "wrong")
                                ' The result is read right after the click, while the dialog is
                                ' still open. None means a wrong current password does not close
                                ' it, and Exit is then needed.
                                afterWrong = d.DialogResult
                                d.btnExit.PerformClick()
                            End Sub)
        Assert.Contains("Error in User Password", MsgBoxes.AllText())
        Assert.Equal(DialogResult.None, afterWrong)
        ' "adminsys" in lower case is accepted as the current password of ADMINSYS.
        Assert.Equal(DialogResult.OK, Dialog(New ChgPass, Sub(d) fill(d, "adminsys")))
        Assert.Empty(MsgBoxes.Texts)
        ' The password table is keyed by login padded to 10, not the 20 that Key uses.
        Assert.True(SysVar.TPassWdTable.Find("LOGINID:" & SysFunc.PrepareStr(SysFunc.FillInSpace("ADMINSYS", 10)), "LOGINID", False, False))
        ' The new password is stored in upper case, so "secret" reads back as "SECRET".
        Assert.Equal("SECRET", DBFOpen.GetStrData(SysVar.TPassWdTable, "Password").Trim)
    End Sub

    ''' <summary>
    ''' The values are typed as text into the number and date controls. A second instance of the
    ''' screen must read them back as values.
    ''' </summary>
    <Fact>
    Public Sub SalesTaxDefaultsAreSavedAndShownAgain()
        TestData.NewDataFile()
        Dim f = Shown(New TaxDefault)
        f.txtFedGSTText.Text = "HST"
        f.C1NGstRate.Text = "13"
        f.C1NOldGstRate.Text = "5"
        f.C1DGstDate.Text = New Date(2010, 7, 1).ToShortDateString()
        f.txtProvPstText.Text = "QST"
        f.C1NPSTRate.Text = "9.975"
        f.txtGstNo.Text = "123456789RT"
        f.btnSave.PerformClick()
        Dim again = Shown(New TaxDefault)
        Assert.Equal("HST", again.txtFedGSTText.Text)
        ' The rate label follows the federal tax text, so "HST" gives "HST Rate %:".
        Assert.Equal("HST Rate %:", again.lblGstRate.Text)
        Assert.Equal(13D, again.C1NGstRate.Value)
        Assert.Equal(5D, again.C1NOldGstRate.Value)
        Assert.Equal(9.975D, again.C1NPSTRate.Value)
        Assert.Equal(New Date(2010, 7, 1), CDate(again.C1DGstDate.Value))
        Assert.Equal("123456789RT", again.txtGstNo.Text)
        again.Close()
    End Sub

    ''' <summary>
    ''' A refused key leaves the screen open and the licence flag off.
    ''' </summary>
    <Fact>
    Public Sub InvalidLicenceKeyIsRefused()
        TestData.NewDataFile()
        Dim f = Shown(New LicKey)
        Assert.StartsWith("This product requires a valid License Key Code", f.lblLic.Text)
        f.txtLic1.Text = "ABCD" : f.txtLic2.Text = "1234" : f.txtLic3.Text = "EFGH" : f.txtLic4.Text = "5678"
        f.btnSave.PerformClick()
        Assert.Contains("Not a Valid License Key", MsgBoxes.AllText())
        Assert.True(f.Visible)
        Assert.False(SysVar.iLicense)
        f.Close()
    End Sub

    ''' <summary>
    ''' The returned folder already holds NEWSET.VDB5, and the new file Acme.VDB5 is created next to
    ''' it.
    ''' </summary>
    <Fact>
    Public Sub NewDataFileIsMadeFromNewSetAndNotTwice()
        Dim folder = TestData.NewDataFile()
        Dim fill = Sub(d As NewSet)
                       d.txtPath.Text = folder
                       d.txtFileName.Text = "Acme"
                       d.btnSave.PerformClick()
                   End Sub
        Assert.Equal(DialogResult.OK, Dialog(New NewSet, fill))
        Assert.True(File.Exists(Path.Combine(folder, "Acme.VDB5")))
        ' A successful save switches the program's current data file to the new one.
        Assert.Equal("Acme.VDB5", SysVar.iDataFileName)
        ' Backslashes in the user data path are turned into forward slashes before PATH.TXT is
        ' read, which must then name the new file.
        Assert.Contains("Acme.VDB5", File.ReadAllText(SysFunc.ReturnUserDataPath().Replace("\", "/") & "PATH.TXT"))
        ' The same name a second time is refused, the dialog stays open, and Exit then closes it
        ' with No.
        Assert.Equal(DialogResult.No, Dialog(New NewSet, Sub(d)
                                                            fill(d)
                                                            d.btnExit.PerformClick()
                                                        End Sub))
        Assert.Contains("Data File Name Already Exists!", MsgBoxes.AllText())
    End Sub

    ''' <summary>
    ''' All tables are closed before the ReIndex screen is shown. After each Exit the test reopens
    ''' them with OpenAllDbf and checks that they open.
    ''' </summary>
    <Fact>
    Public Sub CompactRebuildsIndexesAndRecordsTheDate()
        TestData.NewDataFile()
        AddRow(SysVar.TCustomerTable, "Cust_Id", "C1", "Company", "ACME")
        DBFOpen.CloseAllFiles()
        Dim f = Shown(New ReIndex(False))
        f.chkCustomer.Checked = True
        f.btnIndex.PerformClick()
        Assert.Equal("Re-Index Complete", f.lblMsg.Text)
        ' The date is compared in MM/dd/yyyy form with today's date, and the user is the ADMINSYS
        ' login set by NewDataFile.
        Assert.Equal(Now.ToString("MM/dd/yyyy"), f.txtCustomerDate.Text)
        Assert.Equal("ADMINSYS", f.txtCustomerUser.Text)
        f.btnExit.PerformClick()
        Assert.True(DBFOpen.OpenAllDbf())
        ' The customer must still be found through its rebuilt index.
        Assert.True(SysVar.TCustomerTable.Find("CUST_ID:" & Key("C1"), "CUSTOMER_CUSTID", False, False))
        Dim again = Shown(New ReIndex(False))
        ' A fresh screen shows the same date, so the compact date is stored and not just
        ' displayed.
        Assert.Equal(Now.ToString("MM/dd/yyyy"), again.txtCustomerDate.Text)
        again.btnExit.PerformClick()
        Assert.True(DBFOpen.OpenAllDbf())
    End Sub

    ''' <summary>A Global › Change screen with codes p1 and p2 on file: a To code on file and a From code not on file are refused, then p1 becomes p9.</summary>
    Private Shared Sub ChangeCode(from As TextBox, [to] As TextBox, merge As Button, p As String, what As String)
        ' The From box already holds p1 from the lookup, and To is set to p2, a code that is on
        ' file.
        [to].Text = p & "2"
        merge.PerformClick()
        Assert.Contains("To " & what & " already on file.", MsgBoxes.AllText())
        ' To is still p2 while From is set to p7, a code that is not on file.
        from.Text = p & "7"
        merge.PerformClick()
        Assert.Contains("FROM " & what & " NOT on File.", MsgBoxes.AllText())
        ' p1 to p9 is the only valid pair, since p9 is not yet on file.
        from.Text = p & "1"
        [to].Text = p & "9"
        merge.PerformClick()
        Assert.Contains(what & " Change Complete", MsgBoxes.AllText())
    End Sub

    ''' <summary>
    ''' E1 is used by a customer and an invoice, so the change must follow the code into both tables
    ''' as well as the employee file.
    ''' </summary>
    <Fact>
    Public Sub SalesmanIdChangesEverywhere()
        TestData.NewDataFile()
        AddRow(SysVar.TEmployeeTable, "EmpCode", "E1", "LastName", "SMITH")
        AddRow(SysVar.TEmployeeTable, "EmpCode", "E2", "LastName", "JONES")
        AddRow(SysVar.TCustomerTable, "Cust_Id", "C1", "Company", "ACME", "EmpCode", "E1")
        AddRow(SysVar.TInvoiceTable, "Cust_Id", "C1", "EmpCode", "E1")
        Dim f = Shown(New ChgEmp)
        MsgBoxes.OnDialog = Sub(d As LookEmp)
                                ' A name search for "SMI" finds SMITH, and OK returns E1 into the
                                ' From box.
                                d.txtSchName.Text = "SMI"
                                d.ValidateChildren()
                                d.btnOK.PerformClick()
                            End Sub
        ' OnDoubleClick is invoked by reflection to open the employee look-up as a double-click
        ' would.
        Raise(f.txtFromEmpId, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal("E1", f.txtFromEmpId.Text)
        ChangeCode(f.txtFromEmpId, f.txtToEmpId, f.btnMerge, "E", "Employee ID")
        Assert.True(SysVar.TEmployeeTable.Find("EMPCODE:" & Key("E9"), "EMPLOYEE_EMPCODE", False, False))
        Assert.False(SysVar.TEmployeeTable.Find("EMPCODE:" & Key("E1"), "EMPLOYEE_EMPCODE", False, False))
        Assert.True(SysVar.TCustomerTable.Find("EMPCODE:" & Key("E9"), "CUSTOMER_EMPID", False, False))
        Assert.True(SysVar.TInvoiceTable.Find("EMPCODE:" & Key("E9"), "INVOICE_EMPCODE", True, False))
        Assert.False(SysVar.TInvoiceTable.Find("EMPCODE:" & Key("E1"), "INVOICE_EMPCODE", True, False))
        f.Close()
    End Sub

    ''' <summary>
    ''' V1 is used by a payable and a payables payment, and both must follow the code to V9.
    ''' </summary>
    <Fact>
    Public Sub VendorCodeChangesEverywhere()
        TestData.NewDataFile()
        AddRow(SysVar.TVendorTable, "Vendor", "V1", "Name", "PAPER CO")
        AddRow(SysVar.TVendorTable, "Vendor", "V2", "Name", "INK CO")
        AddRow(SysVar.TPayableTable, "Vendor", "V1")
        AddRow(SysVar.TPayCashTable, "Vendor", "V1")
        Dim f = Shown(New ChgVendor)
        MsgBoxes.OnDialog = Sub(d As LookVend)
                                ' In the vendor look-up the row is picked in its grid rather than
                                ' by a search.
                                Pick(d.DbGLook, "V1")
                                d.btnOK.PerformClick()
                            End Sub
        Raise(f.txtFromVendor, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal("V1", f.txtFromVendor.Text)
        ChangeCode(f.txtFromVendor, f.txtToVendor, f.btnMerge, "V", "Vendor Code")
        Assert.True(SysVar.TVendorTable.Find("VENDOR:" & Key("V9"), "VENDOR_VENDOR", False, False))
        Assert.False(SysVar.TVendorTable.Find("VENDOR:" & Key("V1"), "VENDOR_VENDOR", False, False))
        Assert.True(SysVar.TPayableTable.Find("VENDOR:" & Key("V9"), "PAYABLE_VENDOR", True, False))
        Assert.True(SysVar.TPayCashTable.Find("VENDOR:" & Key("V9"), "PAYCASH_VENDOR", True, False))
        f.Close()
    End Sub

    ''' <summary>
    ''' Two customers cross over, with code AB1 named ZEBRA LTD and code ZZ9 named ABLE INC. The
    ''' search "ab" therefore matches a different row in each mode.
    ''' </summary>
    <Fact>
    Public Sub CustomerLookupReturnsTheCodeOrTheCompanyName()
        TestData.NewDataFile()
        AddRow(SysVar.TCustomerTable, "Cust_Id", "AB1", "Company", "ZEBRA LTD")
        AddRow(SysVar.TCustomerTable, "Cust_Id", "ZZ9", "Company", "ABLE INC")
        ' iStrData is set to a known value first, so that the asserts below show what each look-up
        ' wrote into it.
        SysVar.iStrData = " "
        Assert.Equal(DialogResult.OK, Dialog(New LookCust("ab", "CUSTID"), Sub(d)
                                                                              ' In CUSTID mode, "ab" matches the code AB1
                                                                              ' regardless of case.
                                                                              Assert.Equal({"AB1"}, Codes(d.DbGLook))
                                                                              d.btnOK.PerformClick()
                                                                          End Sub))
        Assert.Equal("AB1", SysVar.iStrData)
        Assert.Equal(DialogResult.OK, Dialog(New LookCust("ab", "NAME"), Sub(d)
                                                                            ' In NAME mode, "ab" matches ABLE INC, whose code
                                                                            ' ZZ9 is in the first column. OK then returns the
                                                                            ' company name, not the code.
                                                                            Assert.Equal({"ZZ9"}, Codes(d.DbGLook))
                                                                            d.btnOK.PerformClick()
                                                                        End Sub))
        Assert.Equal("ABLE INC", SysVar.iStrData)
        ' An empty search left with Exit gives No.
        Assert.Equal(DialogResult.No, Dialog(New LookCust("", "NAME"), Sub(d) d.BtnExit.PerformClick()))
    End Sub
End Class
