<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmVendor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSchCode As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSchName As System.Windows.Forms.TextBox
    Friend WithEvents DbGVend As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents gbVendor As System.Windows.Forms.GroupBox
    Friend WithEvents lblVendor As System.Windows.Forms.Label
    Friend WithEvents txtVendor As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblAddr1 As System.Windows.Forms.Label
    Friend WithEvents txtAddr1 As System.Windows.Forms.TextBox
    Friend WithEvents lblAddr2 As System.Windows.Forms.Label
    Friend WithEvents txtAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents lblProvince As System.Windows.Forms.Label
    Friend WithEvents txtProvince As System.Windows.Forms.TextBox
    Friend WithEvents lblPostalCode As System.Windows.Forms.Label
    Friend WithEvents txtPostalCode As System.Windows.Forms.TextBox
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents lblCellNo As System.Windows.Forms.Label
    Friend WithEvents txtCellNo As System.Windows.Forms.TextBox
    Friend WithEvents lblContact As System.Windows.Forms.Label
    Friend WithEvents txtContact As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnEnv As System.Windows.Forms.Button
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSchCode = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSchName = New System.Windows.Forms.TextBox()
        Me.DbGVend = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.gbVendor = New System.Windows.Forms.GroupBox()
        Me.lblVendor = New System.Windows.Forms.Label()
        Me.txtVendor = New System.Windows.Forms.TextBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblAddr1 = New System.Windows.Forms.Label()
        Me.txtAddr1 = New System.Windows.Forms.TextBox()
        Me.lblAddr2 = New System.Windows.Forms.Label()
        Me.txtAddr2 = New System.Windows.Forms.TextBox()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.lblProvince = New System.Windows.Forms.Label()
        Me.txtProvince = New System.Windows.Forms.TextBox()
        Me.lblPostalCode = New System.Windows.Forms.Label()
        Me.txtPostalCode = New System.Windows.Forms.TextBox()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.lblFax = New System.Windows.Forms.Label()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.lblCellNo = New System.Windows.Forms.Label()
        Me.txtCellNo = New System.Windows.Forms.TextBox()
        Me.lblContact = New System.Windows.Forms.Label()
        Me.txtContact = New System.Windows.Forms.TextBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.btnEnv = New System.Windows.Forms.Button()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        CType(Me.DbGVend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbVendor.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(180, 18)
        Me.Label1.Text = "Search by Vendor Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSchCode
        '
        Me.txtSchCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSchCode.Location = New System.Drawing.Point(195, 12)
        Me.txtSchCode.MaxLength = 20
        Me.txtSchCode.Name = "txtSchCode"
        Me.txtSchCode.Size = New System.Drawing.Size(180, 21)
        Me.txtSchCode.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(390, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 18)
        Me.Label2.Text = "Search by Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSchName
        '
        Me.txtSchName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSchName.Location = New System.Drawing.Point(525, 12)
        Me.txtSchName.MaxLength = 50
        Me.txtSchName.Name = "txtSchName"
        Me.txtSchName.Size = New System.Drawing.Size(225, 21)
        Me.txtSchName.TabIndex = 1
        '
        'DbGVend
        '
        Me.DbGVend.AllowUpdate = False
        Me.DbGVend.Caption = "Vendor List"
        Me.DbGVend.Location = New System.Drawing.Point(10, 42)
        Me.DbGVend.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGVend.Name = "DbGVend"
        Me.DbGVend.Size = New System.Drawing.Size(740, 210)
        Me.DbGVend.TabIndex = 2
        '
        'gbVendor
        '
        Me.gbVendor.Location = New System.Drawing.Point(10, 258)
        Me.gbVendor.Name = "gbVendor"
        Me.gbVendor.Size = New System.Drawing.Size(740, 190)
        Me.gbVendor.TabIndex = 3
        Me.gbVendor.TabStop = False
        Me.gbVendor.Text = "Vendor"
        '
        'lblVendor
        '
        Me.lblVendor.Location = New System.Drawing.Point(10, 22)
        Me.lblVendor.Name = "lblVendor"
        Me.lblVendor.Size = New System.Drawing.Size(100, 18)
        Me.lblVendor.Text = "Vendor Code:"
        Me.lblVendor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVendor
        '
        Me.txtVendor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVendor.Location = New System.Drawing.Point(115, 20)
        Me.txtVendor.MaxLength = 20
        Me.txtVendor.Name = "txtVendor"
        Me.txtVendor.Size = New System.Drawing.Size(180, 21)
        Me.txtVendor.TabIndex = 0
        Me.txtVendor.Tag = "VENDOR"
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(10, 49)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(100, 18)
        Me.lblName.Text = "Name:"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(115, 47)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(300, 21)
        Me.txtName.TabIndex = 1
        Me.txtName.Tag = "NAME"
        '
        'lblAddr1
        '
        Me.lblAddr1.Location = New System.Drawing.Point(10, 76)
        Me.lblAddr1.Name = "lblAddr1"
        Me.lblAddr1.Size = New System.Drawing.Size(100, 18)
        Me.lblAddr1.Text = "Address:"
        Me.lblAddr1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddr1
        '
        Me.txtAddr1.Location = New System.Drawing.Point(115, 74)
        Me.txtAddr1.MaxLength = 40
        Me.txtAddr1.Name = "txtAddr1"
        Me.txtAddr1.Size = New System.Drawing.Size(300, 21)
        Me.txtAddr1.TabIndex = 2
        Me.txtAddr1.Tag = "ADDR1"
        '
        'lblAddr2
        '
        Me.lblAddr2.Location = New System.Drawing.Point(10, 103)
        Me.lblAddr2.Name = "lblAddr2"
        Me.lblAddr2.Size = New System.Drawing.Size(100, 18)
        Me.lblAddr2.Text = ""
        Me.lblAddr2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddr2
        '
        Me.txtAddr2.Location = New System.Drawing.Point(115, 101)
        Me.txtAddr2.MaxLength = 40
        Me.txtAddr2.Name = "txtAddr2"
        Me.txtAddr2.Size = New System.Drawing.Size(300, 21)
        Me.txtAddr2.TabIndex = 3
        Me.txtAddr2.Tag = "ADDR2"
        '
        'lblCity
        '
        Me.lblCity.Location = New System.Drawing.Point(10, 130)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(100, 18)
        Me.lblCity.Text = "City:"
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(115, 128)
        Me.txtCity.MaxLength = 30
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(200, 21)
        Me.txtCity.TabIndex = 4
        Me.txtCity.Tag = "CITY"
        '
        'lblProvince
        '
        Me.lblProvince.Location = New System.Drawing.Point(420, 22)
        Me.lblProvince.Name = "lblProvince"
        Me.lblProvince.Size = New System.Drawing.Size(100, 18)
        Me.lblProvince.Text = "Province:"
        Me.lblProvince.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtProvince
        '
        Me.txtProvince.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProvince.Location = New System.Drawing.Point(525, 20)
        Me.txtProvince.MaxLength = 20
        Me.txtProvince.Name = "txtProvince"
        Me.txtProvince.Size = New System.Drawing.Size(200, 21)
        Me.txtProvince.TabIndex = 5
        Me.txtProvince.Tag = "PROVINCE"
        '
        'lblPostalCode
        '
        Me.lblPostalCode.Location = New System.Drawing.Point(420, 49)
        Me.lblPostalCode.Name = "lblPostalCode"
        Me.lblPostalCode.Size = New System.Drawing.Size(100, 18)
        Me.lblPostalCode.Text = "Postal Code:"
        Me.lblPostalCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPostalCode
        '
        Me.txtPostalCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPostalCode.Location = New System.Drawing.Point(525, 47)
        Me.txtPostalCode.MaxLength = 11
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.txtPostalCode.Size = New System.Drawing.Size(120, 21)
        Me.txtPostalCode.TabIndex = 6
        Me.txtPostalCode.Tag = "POSTALCODE"
        '
        'lblPhone
        '
        Me.lblPhone.Location = New System.Drawing.Point(420, 76)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(100, 18)
        Me.lblPhone.Text = "Phone:"
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(525, 74)
        Me.txtPhone.MaxLength = 14
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(150, 21)
        Me.txtPhone.TabIndex = 7
        Me.txtPhone.Tag = "PHONE"
        '
        'lblFax
        '
        Me.lblFax.Location = New System.Drawing.Point(420, 103)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(100, 18)
        Me.lblFax.Text = "Fax:"
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(525, 101)
        Me.txtFax.MaxLength = 14
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(150, 21)
        Me.txtFax.TabIndex = 8
        Me.txtFax.Tag = "FAX"
        '
        'lblCellNo
        '
        Me.lblCellNo.Location = New System.Drawing.Point(420, 130)
        Me.lblCellNo.Name = "lblCellNo"
        Me.lblCellNo.Size = New System.Drawing.Size(100, 18)
        Me.lblCellNo.Text = "Cell No:"
        Me.lblCellNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCellNo
        '
        Me.txtCellNo.Location = New System.Drawing.Point(525, 128)
        Me.txtCellNo.MaxLength = 14
        Me.txtCellNo.Name = "txtCellNo"
        Me.txtCellNo.Size = New System.Drawing.Size(150, 21)
        Me.txtCellNo.TabIndex = 9
        Me.txtCellNo.Tag = "CELLNO"
        '
        'lblContact
        '
        Me.lblContact.Location = New System.Drawing.Point(420, 157)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(100, 18)
        Me.lblContact.Text = "Contact:"
        Me.lblContact.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContact
        '
        Me.txtContact.Location = New System.Drawing.Point(525, 155)
        Me.txtContact.MaxLength = 40
        Me.txtContact.Name = "txtContact"
        Me.txtContact.Size = New System.Drawing.Size(200, 21)
        Me.txtContact.TabIndex = 10
        Me.txtContact.Tag = "CONTACT"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(10, 462)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(95, 27)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Text = "&Add"
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(116, 462)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(95, 27)
        Me.btnEdit.TabIndex = 5
        Me.btnEdit.Text = "&Edit"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(222, 462)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(95, 27)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&Save"
        '
        'btnDel
        '
        Me.btnDel.Location = New System.Drawing.Point(328, 462)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(95, 27)
        Me.btnDel.TabIndex = 7
        Me.btnDel.Text = "&Delete"
        '
        'btnEnv
        '
        Me.btnEnv.Location = New System.Drawing.Point(434, 462)
        Me.btnEnv.Name = "btnEnv"
        Me.btnEnv.Size = New System.Drawing.Size(95, 27)
        Me.btnEnv.TabIndex = 8
        Me.btnEnv.Text = "En&velope"
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(540, 462)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(95, 27)
        Me.btnBrowse.TabIndex = 9
        Me.btnBrowse.Text = "&View All"
        '
        'BtnExit
        '
        Me.BtnExit.Location = New System.Drawing.Point(646, 462)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(95, 27)
        Me.BtnExit.TabIndex = 10
        Me.BtnExit.Text = "E&xit"
        Me.gbVendor.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblVendor, Me.txtVendor, Me.lblName, Me.txtName, Me.lblAddr1, Me.txtAddr1, Me.lblAddr2, Me.txtAddr2, Me.lblCity, Me.txtCity, Me.lblProvince, Me.txtProvince, Me.lblPostalCode, Me.txtPostalCode, Me.lblPhone, Me.txtPhone, Me.lblFax, Me.txtFax, Me.lblCellNo, Me.txtCellNo, Me.lblContact, Me.txtContact})
        '
        'FrmVendor
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.ClientSize = New System.Drawing.Size(760, 502)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.txtSchCode, Me.Label2, Me.txtSchName, Me.DbGVend, Me.gbVendor, _
            Me.btnAdd, Me.btnEdit, Me.btnSave, Me.btnDel, Me.btnEnv, Me.btnBrowse, Me.BtnExit})
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Name = "FrmVendor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vendor Profile"
        CType(Me.DbGVend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbVendor.ResumeLayout(False)
        Me.gbVendor.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
