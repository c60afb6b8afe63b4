<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustEdit
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCustId As System.Windows.Forms.TextBox
    Friend WithEvents ChkActive As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtComp2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAddr1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtProvince As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPostalCode As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TdbPhone As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TdbFax As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tdbCellNo As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtEMail As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtContact As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TdbContPhone As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtEmpCode As System.Windows.Forms.TextBox
    Friend WithEvents lblEmpName As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents C1NDueDays As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents C1NDiscount As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents C1NCrLimit As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblBalance As System.Windows.Forms.Label
    Friend WithEvents ChkChgPst As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtPstNo As System.Windows.Forms.TextBox
    Friend WithEvents ChkXMas As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCustId = New System.Windows.Forms.TextBox()
        Me.ChkActive = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCompany = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtComp2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtAddr1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAddr2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtProvince = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtPostalCode = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCountry = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TdbPhone = New C1.Win.C1Input.C1TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TdbFax = New C1.Win.C1Input.C1TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tdbCellNo = New C1.Win.C1Input.C1TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtEMail = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtContact = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TdbContPhone = New C1.Win.C1Input.C1TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtEmpCode = New System.Windows.Forms.TextBox()
        Me.lblEmpName = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.C1NDueDays = New C1.Win.C1Input.C1NumericEdit()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.C1NDiscount = New C1.Win.C1Input.C1NumericEdit()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.C1NCrLimit = New C1.Win.C1Input.C1NumericEdit()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblBalance = New System.Windows.Forms.Label()
        Me.ChkChgPst = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtPstNo = New System.Windows.Forms.TextBox()
        Me.ChkXMas = New System.Windows.Forms.CheckBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.TdbPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TdbFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tdbCellNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TdbContPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NDueDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NDiscount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NCrLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Size = New System.Drawing.Size(148, 18)
        Me.Label1.Text = "Customer Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustId
        '
        Me.txtCustId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCustId.Location = New System.Drawing.Point(160, 12)
        Me.txtCustId.MaxLength = 20
        Me.txtCustId.Name = "txtCustId"
        Me.txtCustId.Size = New System.Drawing.Size(200, 21)
        Me.txtCustId.TabIndex = 0
        Me.txtCustId.Tag = "CUST_ID"
        '
        'ChkActive
        '
        Me.ChkActive.Location = New System.Drawing.Point(560, 12)
        Me.ChkActive.Name = "ChkActive"
        Me.ChkActive.Size = New System.Drawing.Size(220, 21)
        Me.ChkActive.TabIndex = 1
        Me.ChkActive.Text = "Active - Current Customer"
        Me.ChkActive.Tag = "ACTIVE"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 38)
        Me.Label2.Size = New System.Drawing.Size(148, 18)
        Me.Label2.Text = "Company:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCompany
        '
        Me.txtCompany.Location = New System.Drawing.Point(160, 38)
        Me.txtCompany.MaxLength = 50
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(400, 21)
        Me.txtCompany.TabIndex = 2
        Me.txtCompany.Tag = "COMPANY"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 64)
        Me.Label3.Size = New System.Drawing.Size(148, 18)
        Me.Label3.Text = "Second Name:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtComp2
        '
        Me.txtComp2.Location = New System.Drawing.Point(160, 64)
        Me.txtComp2.MaxLength = 50
        Me.txtComp2.Name = "txtComp2"
        Me.txtComp2.Size = New System.Drawing.Size(400, 21)
        Me.txtComp2.TabIndex = 3
        Me.txtComp2.Tag = "COMP2"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 90)
        Me.Label4.Size = New System.Drawing.Size(148, 18)
        Me.Label4.Text = "Address Line 1:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddr1
        '
        Me.txtAddr1.Location = New System.Drawing.Point(160, 90)
        Me.txtAddr1.MaxLength = 40
        Me.txtAddr1.Name = "txtAddr1"
        Me.txtAddr1.Size = New System.Drawing.Size(400, 21)
        Me.txtAddr1.TabIndex = 4
        Me.txtAddr1.Tag = "ADDR1"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 116)
        Me.Label5.Size = New System.Drawing.Size(148, 18)
        Me.Label5.Text = "Address Line 2:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddr2
        '
        Me.txtAddr2.Location = New System.Drawing.Point(160, 116)
        Me.txtAddr2.MaxLength = 40
        Me.txtAddr2.Name = "txtAddr2"
        Me.txtAddr2.Size = New System.Drawing.Size(400, 21)
        Me.txtAddr2.TabIndex = 5
        Me.txtAddr2.Tag = "ADDR2"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 142)
        Me.Label6.Size = New System.Drawing.Size(148, 18)
        Me.Label6.Text = "City:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(160, 142)
        Me.txtCity.MaxLength = 30
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(200, 21)
        Me.txtCity.TabIndex = 6
        Me.txtCity.Tag = "CITY"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(410, 142)
        Me.Label7.Size = New System.Drawing.Size(148, 18)
        Me.Label7.Text = "Province / State:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtProvince
        '
        Me.txtProvince.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProvince.Location = New System.Drawing.Point(560, 142)
        Me.txtProvince.MaxLength = 20
        Me.txtProvince.Name = "txtProvince"
        Me.txtProvince.Size = New System.Drawing.Size(60, 21)
        Me.txtProvince.TabIndex = 7
        Me.txtProvince.Tag = "PROVINCE"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 168)
        Me.Label8.Size = New System.Drawing.Size(148, 18)
        Me.Label8.Text = "Postal Code:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPostalCode
        '
        Me.txtPostalCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPostalCode.Location = New System.Drawing.Point(160, 168)
        Me.txtPostalCode.MaxLength = 11
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.txtPostalCode.Size = New System.Drawing.Size(100, 21)
        Me.txtPostalCode.TabIndex = 8
        Me.txtPostalCode.Tag = "POSTALCODE"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(410, 168)
        Me.Label9.Size = New System.Drawing.Size(148, 18)
        Me.Label9.Text = "Country:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCountry
        '
        Me.txtCountry.Location = New System.Drawing.Point(560, 168)
        Me.txtCountry.MaxLength = 30
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(200, 21)
        Me.txtCountry.TabIndex = 9
        Me.txtCountry.Tag = "COUNTRY"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(10, 194)
        Me.Label10.Size = New System.Drawing.Size(148, 18)
        Me.Label10.Text = "Telephone:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TdbPhone
        '
        Me.TdbPhone.Location = New System.Drawing.Point(160, 194)
        Me.TdbPhone.MaxLength = 14
        Me.TdbPhone.Name = "TdbPhone"
        Me.TdbPhone.Size = New System.Drawing.Size(130, 21)
        Me.TdbPhone.TabIndex = 10
        Me.TdbPhone.Tag = "PHONE"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(410, 194)
        Me.Label11.Size = New System.Drawing.Size(148, 18)
        Me.Label11.Text = "Fax:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TdbFax
        '
        Me.TdbFax.Location = New System.Drawing.Point(560, 194)
        Me.TdbFax.MaxLength = 14
        Me.TdbFax.Name = "TdbFax"
        Me.TdbFax.Size = New System.Drawing.Size(130, 21)
        Me.TdbFax.TabIndex = 11
        Me.TdbFax.Tag = "FAX"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(10, 220)
        Me.Label12.Size = New System.Drawing.Size(148, 18)
        Me.Label12.Text = "Cellular #:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tdbCellNo
        '
        Me.tdbCellNo.Location = New System.Drawing.Point(160, 220)
        Me.tdbCellNo.MaxLength = 14
        Me.tdbCellNo.Name = "tdbCellNo"
        Me.tdbCellNo.Size = New System.Drawing.Size(130, 21)
        Me.tdbCellNo.TabIndex = 12
        Me.tdbCellNo.Tag = "CELLNO"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(410, 220)
        Me.Label13.Size = New System.Drawing.Size(148, 18)
        Me.Label13.Text = "E-Mail:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEMail
        '
        Me.txtEMail.Location = New System.Drawing.Point(560, 220)
        Me.txtEMail.MaxLength = 60
        Me.txtEMail.Name = "txtEMail"
        Me.txtEMail.Size = New System.Drawing.Size(250, 21)
        Me.txtEMail.TabIndex = 13
        Me.txtEMail.Tag = "EMAIL"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(10, 246)
        Me.Label14.Size = New System.Drawing.Size(148, 18)
        Me.Label14.Text = "Contact:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContact
        '
        Me.txtContact.Location = New System.Drawing.Point(160, 246)
        Me.txtContact.MaxLength = 40
        Me.txtContact.Name = "txtContact"
        Me.txtContact.Size = New System.Drawing.Size(200, 21)
        Me.txtContact.TabIndex = 14
        Me.txtContact.Tag = "CONTACT"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(410, 246)
        Me.Label15.Size = New System.Drawing.Size(148, 18)
        Me.Label15.Text = "Contact Phone:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TdbContPhone
        '
        Me.TdbContPhone.Location = New System.Drawing.Point(560, 246)
        Me.TdbContPhone.MaxLength = 14
        Me.TdbContPhone.Name = "TdbContPhone"
        Me.TdbContPhone.Size = New System.Drawing.Size(130, 21)
        Me.TdbContPhone.TabIndex = 15
        Me.TdbContPhone.Tag = "CONTPHONE"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(10, 272)
        Me.Label16.Size = New System.Drawing.Size(148, 18)
        Me.Label16.Text = "Salesperson:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEmpCode
        '
        Me.txtEmpCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEmpCode.Location = New System.Drawing.Point(160, 272)
        Me.txtEmpCode.MaxLength = 20
        Me.txtEmpCode.Name = "txtEmpCode"
        Me.txtEmpCode.Size = New System.Drawing.Size(200, 21)
        Me.txtEmpCode.TabIndex = 16
        Me.txtEmpCode.Tag = "EMPCODE"
        '
        'lblEmpName
        '
        Me.lblEmpName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEmpName.Location = New System.Drawing.Point(560, 272)
        Me.lblEmpName.Name = "lblEmpName"
        Me.lblEmpName.Size = New System.Drawing.Size(250, 21)
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(10, 298)
        Me.Label17.Size = New System.Drawing.Size(148, 18)
        Me.Label17.Text = "Due Days:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NDueDays
        '
        Me.C1NDueDays.DataType = GetType(Double)
        Me.C1NDueDays.Location = New System.Drawing.Point(160, 298)
        Me.C1NDueDays.Name = "C1NDueDays"
        Me.C1NDueDays.Size = New System.Drawing.Size(100, 21)
        Me.C1NDueDays.TabIndex = 17
        Me.C1NDueDays.Tag = "DUEDAYS"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(410, 298)
        Me.Label18.Size = New System.Drawing.Size(148, 18)
        Me.Label18.Text = "Discount %:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NDiscount
        '
        Me.C1NDiscount.DataType = GetType(Double)
        Me.C1NDiscount.Location = New System.Drawing.Point(560, 298)
        Me.C1NDiscount.Name = "C1NDiscount"
        Me.C1NDiscount.Size = New System.Drawing.Size(100, 21)
        Me.C1NDiscount.TabIndex = 18
        Me.C1NDiscount.Tag = "DISCOUNT"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(10, 324)
        Me.Label19.Size = New System.Drawing.Size(148, 18)
        Me.Label19.Text = "Credit Limit:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NCrLimit
        '
        Me.C1NCrLimit.DataType = GetType(Double)
        Me.C1NCrLimit.Location = New System.Drawing.Point(160, 324)
        Me.C1NCrLimit.Name = "C1NCrLimit"
        Me.C1NCrLimit.Size = New System.Drawing.Size(130, 21)
        Me.C1NCrLimit.TabIndex = 19
        Me.C1NCrLimit.Tag = "CRLIMIT"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(410, 324)
        Me.Label20.Size = New System.Drawing.Size(148, 18)
        Me.Label20.Text = "Balance:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBalance
        '
        Me.lblBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBalance.Location = New System.Drawing.Point(560, 324)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(130, 21)
        '
        'ChkChgPst
        '
        Me.ChkChgPst.Location = New System.Drawing.Point(160, 350)
        Me.ChkChgPst.Name = "ChkChgPst"
        Me.ChkChgPst.Size = New System.Drawing.Size(200, 21)
        Me.ChkChgPst.TabIndex = 20
        Me.ChkChgPst.Text = "Charge PST"
        Me.ChkChgPst.Tag = "CHGPST"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(410, 350)
        Me.Label21.Size = New System.Drawing.Size(148, 18)
        Me.Label21.Text = "PST #:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPstNo
        '
        Me.txtPstNo.Location = New System.Drawing.Point(560, 350)
        Me.txtPstNo.MaxLength = 15
        Me.txtPstNo.Name = "txtPstNo"
        Me.txtPstNo.Size = New System.Drawing.Size(150, 21)
        Me.txtPstNo.TabIndex = 21
        Me.txtPstNo.Tag = "PSTNO"
        '
        'ChkXMas
        '
        Me.ChkXMas.Location = New System.Drawing.Point(160, 376)
        Me.ChkXMas.Name = "ChkXMas"
        Me.ChkXMas.Size = New System.Drawing.Size(200, 21)
        Me.ChkXMas.TabIndex = 22
        Me.ChkXMas.Text = "On X-Mas List"
        Me.ChkXMas.Tag = "XMAS"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(300, 410)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 26)
        Me.btnSave.TabIndex = 23
        Me.btnSave.Text = "&Save"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(480, 410)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 26)
        Me.btnCancel.TabIndex = 24
        Me.btnCancel.Text = "&Cancel"
        '
        'CustEdit
        '
        Me.CNetHelpProvider.HelpNamespace = "JALDANIX_System.chm"
        Me.CNetHelpProvider.SetHelpKeyword(Me, "GenInv_Form_CustEdit.htm")
        Me.C1SLight.SetAutoResize(Me, True)
        Me.ClientSize = New System.Drawing.Size(880, 450)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.txtCustId, Me.ChkActive, Me.Label2, Me.txtCompany, Me.Label3, Me.txtComp2, Me.Label4, Me.txtAddr1, Me.Label5, Me.txtAddr2, Me.Label6, Me.txtCity, Me.Label7, Me.txtProvince, Me.Label8, Me.txtPostalCode, Me.Label9, Me.txtCountry, Me.Label10, Me.TdbPhone, Me.Label11, Me.TdbFax, Me.Label12, Me.tdbCellNo, Me.Label13, Me.txtEMail, Me.Label14, Me.txtContact, Me.Label15, Me.TdbContPhone, Me.Label16, Me.txtEmpCode, Me.lblEmpName, Me.Label17, Me.C1NDueDays, Me.Label18, Me.C1NDiscount, Me.Label19, Me.C1NCrLimit, Me.Label20, Me.lblBalance, Me.ChkChgPst, Me.Label21, Me.txtPstNo, Me.ChkXMas, Me.btnSave, Me.btnCancel})
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CustEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer Information"
        CType(Me.TdbPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TdbFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tdbCellNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TdbContPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NDueDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NDiscount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NCrLimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
