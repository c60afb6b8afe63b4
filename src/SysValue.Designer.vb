<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SysValue
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCompany = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAddr1 = New System.Windows.Forms.TextBox()
        Me.txtAddr2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtProvince = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPostalCode = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCountry = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtTollFree = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtEMail = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtWebSite = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtTerms = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtInvText = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtInvText2 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtCurrency = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.C1NDueDays = New C1.Win.C1Input.C1NumericEdit()
        Me.chkArCopy = New System.Windows.Forms.CheckBox()
        Me.chkOffCopy = New System.Windows.Forms.CheckBox()
        Me.chkChkBalance = New System.Windows.Forms.CheckBox()
        Me.chkCheqDate = New System.Windows.Forms.CheckBox()
        Me.chkOpenHelp = New System.Windows.Forms.CheckBox()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1NDueDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 19)
        Me.Label1.Text = "Company Name:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCompany
        '
        Me.txtCompany.Location = New System.Drawing.Point(150, 16)
        Me.txtCompany.MaxLength = 50
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(300, 21)
        Me.txtCompany.TabIndex = 0
        Me.txtCompany.Tag = "Company"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 19)
        Me.Label2.Text = "Address:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddr1
        '
        Me.txtAddr1.Location = New System.Drawing.Point(150, 44)
        Me.txtAddr1.MaxLength = 40
        Me.txtAddr1.Name = "txtAddr1"
        Me.txtAddr1.Size = New System.Drawing.Size(300, 21)
        Me.txtAddr1.TabIndex = 1
        Me.txtAddr1.Tag = "Addr1"
        '
        'txtAddr2
        '
        Me.txtAddr2.Location = New System.Drawing.Point(150, 72)
        Me.txtAddr2.MaxLength = 40
        Me.txtAddr2.Name = "txtAddr2"
        Me.txtAddr2.Size = New System.Drawing.Size(300, 21)
        Me.txtAddr2.TabIndex = 2
        Me.txtAddr2.Tag = "Addr2"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 19)
        Me.Label3.Text = "City:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(150, 100)
        Me.txtCity.MaxLength = 30
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(300, 21)
        Me.txtCity.TabIndex = 3
        Me.txtCity.Tag = "City"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(130, 19)
        Me.Label4.Text = "Province / State:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtProvince
        '
        Me.txtProvince.Location = New System.Drawing.Point(150, 128)
        Me.txtProvince.MaxLength = 20
        Me.txtProvince.Name = "txtProvince"
        Me.txtProvince.Size = New System.Drawing.Size(300, 21)
        Me.txtProvince.TabIndex = 4
        Me.txtProvince.Tag = "Province"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 156)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(130, 19)
        Me.Label5.Text = "Postal / Zip Code:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPostalCode
        '
        Me.txtPostalCode.Location = New System.Drawing.Point(150, 156)
        Me.txtPostalCode.MaxLength = 11
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.txtPostalCode.Size = New System.Drawing.Size(300, 21)
        Me.txtPostalCode.TabIndex = 5
        Me.txtPostalCode.Tag = "PostalCode"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 184)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(130, 19)
        Me.Label6.Text = "Country:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCountry
        '
        Me.txtCountry.Location = New System.Drawing.Point(150, 184)
        Me.txtCountry.MaxLength = 30
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(300, 21)
        Me.txtCountry.TabIndex = 6
        Me.txtCountry.Tag = "Country"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 212)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(130, 19)
        Me.Label7.Text = "Phone:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(150, 212)
        Me.txtPhone.MaxLength = 14
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(300, 21)
        Me.txtPhone.TabIndex = 7
        Me.txtPhone.Tag = "Phone"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(16, 240)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(130, 19)
        Me.Label8.Text = "Fax:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(150, 240)
        Me.txtFax.MaxLength = 14
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(300, 21)
        Me.txtFax.TabIndex = 8
        Me.txtFax.Tag = "Fax"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(16, 268)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(130, 19)
        Me.Label9.Text = "Toll Free:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTollFree
        '
        Me.txtTollFree.Location = New System.Drawing.Point(150, 268)
        Me.txtTollFree.MaxLength = 14
        Me.txtTollFree.Name = "txtTollFree"
        Me.txtTollFree.Size = New System.Drawing.Size(300, 21)
        Me.txtTollFree.TabIndex = 9
        Me.txtTollFree.Tag = "TollFree"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(470, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(130, 19)
        Me.Label10.Text = "E-Mail:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEMail
        '
        Me.txtEMail.Location = New System.Drawing.Point(604, 16)
        Me.txtEMail.MaxLength = 60
        Me.txtEMail.Name = "txtEMail"
        Me.txtEMail.Size = New System.Drawing.Size(300, 21)
        Me.txtEMail.TabIndex = 10
        Me.txtEMail.Tag = "EMail"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(470, 44)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(130, 19)
        Me.Label11.Text = "Web Site:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWebSite
        '
        Me.txtWebSite.Location = New System.Drawing.Point(604, 44)
        Me.txtWebSite.MaxLength = 60
        Me.txtWebSite.Name = "txtWebSite"
        Me.txtWebSite.Size = New System.Drawing.Size(300, 21)
        Me.txtWebSite.TabIndex = 11
        Me.txtWebSite.Tag = "WebSite"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(470, 72)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(130, 19)
        Me.Label12.Text = "Terms:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTerms
        '
        Me.txtTerms.Location = New System.Drawing.Point(604, 72)
        Me.txtTerms.MaxLength = 80
        Me.txtTerms.Name = "txtTerms"
        Me.txtTerms.Size = New System.Drawing.Size(300, 21)
        Me.txtTerms.TabIndex = 12
        Me.txtTerms.Tag = "Terms"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(470, 100)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(130, 19)
        Me.Label13.Text = "Invoice Text 1:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInvText
        '
        Me.txtInvText.Location = New System.Drawing.Point(604, 100)
        Me.txtInvText.MaxLength = 100
        Me.txtInvText.Name = "txtInvText"
        Me.txtInvText.Size = New System.Drawing.Size(300, 21)
        Me.txtInvText.TabIndex = 13
        Me.txtInvText.Tag = "InvText"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(470, 128)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(130, 19)
        Me.Label14.Text = "Invoice Text 2:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInvText2
        '
        Me.txtInvText2.Location = New System.Drawing.Point(604, 128)
        Me.txtInvText2.MaxLength = 100
        Me.txtInvText2.Name = "txtInvText2"
        Me.txtInvText2.Size = New System.Drawing.Size(300, 21)
        Me.txtInvText2.TabIndex = 14
        Me.txtInvText2.Tag = "InvText2"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(470, 156)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(130, 19)
        Me.Label15.Text = "Currency:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCurrency
        '
        Me.txtCurrency.Location = New System.Drawing.Point(604, 156)
        Me.txtCurrency.MaxLength = 10
        Me.txtCurrency.Name = "txtCurrency"
        Me.txtCurrency.Size = New System.Drawing.Size(300, 21)
        Me.txtCurrency.TabIndex = 15
        Me.txtCurrency.Tag = "Currency"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(470, 184)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(130, 19)
        Me.Label16.Text = "Due Days:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NDueDays
        '
        Me.C1NDueDays.DataType = GetType(Integer)
        Me.C1NDueDays.FormatType = C1.Win.C1Input.FormatTypeEnum.Integer
        Me.C1NDueDays.Location = New System.Drawing.Point(604, 184)
        Me.C1NDueDays.Name = "C1NDueDays"
        Me.C1NDueDays.Size = New System.Drawing.Size(80, 21)
        Me.C1NDueDays.TabIndex = 16
        Me.C1NDueDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkArCopy
        '
        Me.chkArCopy.Location = New System.Drawing.Point(604, 212)
        Me.chkArCopy.Name = "chkArCopy"
        Me.chkArCopy.Size = New System.Drawing.Size(300, 21)
        Me.chkArCopy.TabIndex = 17
        Me.chkArCopy.Tag = "ArCopy"
        Me.chkArCopy.Text = "Print Accounting Copy of Invoice"
        '
        'chkOffCopy
        '
        Me.chkOffCopy.Location = New System.Drawing.Point(604, 238)
        Me.chkOffCopy.Name = "chkOffCopy"
        Me.chkOffCopy.Size = New System.Drawing.Size(300, 21)
        Me.chkOffCopy.TabIndex = 18
        Me.chkOffCopy.Tag = "OffCopy"
        Me.chkOffCopy.Text = "Print Office Copy of Invoice"
        '
        'chkChkBalance
        '
        Me.chkChkBalance.Location = New System.Drawing.Point(604, 264)
        Me.chkChkBalance.Name = "chkChkBalance"
        Me.chkChkBalance.Size = New System.Drawing.Size(300, 21)
        Me.chkChkBalance.TabIndex = 19
        Me.chkChkBalance.Tag = "ChkBalance"
        Me.chkChkBalance.Text = "Print Outstanding Balance on Invoice"
        '
        'chkCheqDate
        '
        Me.chkCheqDate.Location = New System.Drawing.Point(604, 290)
        Me.chkCheqDate.Name = "chkCheqDate"
        Me.chkCheqDate.Size = New System.Drawing.Size(300, 21)
        Me.chkCheqDate.TabIndex = 20
        Me.chkCheqDate.Text = "Print Cheque Date as Text"
        '
        'chkOpenHelp
        '
        Me.chkOpenHelp.Location = New System.Drawing.Point(604, 316)
        Me.chkOpenHelp.Name = "chkOpenHelp"
        Me.chkOpenHelp.Size = New System.Drawing.Size(300, 21)
        Me.chkOpenHelp.TabIndex = 21
        Me.chkOpenHelp.Tag = "OpenHelp"
        Me.chkOpenHelp.Text = "Show Getting Started Screen at Start-up"
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 304)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.gbHorvRule.Size = New System.Drawing.Size(924, 2)
        Me.gbHorvRule.TabStop = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave.Location = New System.Drawing.Point(364, 316)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 27)
        Me.btnSave.TabIndex = 22
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.Location = New System.Drawing.Point(516, 316)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 27)
        Me.btnCancel.TabIndex = 23
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "VSI_System.chm"
        '
        'SysValue
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(924, 356)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtAddr1)
        Me.Controls.Add(Me.txtAddr2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtProvince)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtPostalCode)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtCountry)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtFax)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtTollFree)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtEMail)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtWebSite)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtTerms)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtInvText)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtInvText2)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtCurrency)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.C1NDueDays)
        Me.Controls.Add(Me.chkArCopy)
        Me.Controls.Add(Me.chkOffCopy)
        Me.Controls.Add(Me.chkChkBalance)
        Me.Controls.Add(Me.chkCheqDate)
        Me.Controls.Add(Me.chkOpenHelp)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.CNetHelpProvider.SetHelpKeyword(Me, "GenInv_Form_SysValue.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SysValue"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Company Profile"
        CType(Me.C1NDueDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAddr1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtProvince As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPostalCode As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtTollFree As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtEMail As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtWebSite As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTerms As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtInvText As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtInvText2 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtCurrency As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents C1NDueDays As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents chkArCopy As System.Windows.Forms.CheckBox
    Friend WithEvents chkOffCopy As System.Windows.Forms.CheckBox
    Friend WithEvents chkChkBalance As System.Windows.Forms.CheckBox
    Friend WithEvents chkCheqDate As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpenHelp As System.Windows.Forms.CheckBox
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
End Class
