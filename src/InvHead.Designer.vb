<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InvHead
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.txtCust_Id = New System.Windows.Forms.TextBox()
        Me.txtBName = New System.Windows.Forms.TextBox()
        Me.txtBAddr1 = New System.Windows.Forms.TextBox()
        Me.txtBAddr2 = New System.Windows.Forms.TextBox()
        Me.txtBCity = New System.Windows.Forms.TextBox()
        Me.txtBProvince = New System.Windows.Forms.TextBox()
        Me.txtBPostalCode = New System.Windows.Forms.TextBox()
        Me.txtBAtten = New System.Windows.Forms.TextBox()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.txtSName = New System.Windows.Forms.TextBox()
        Me.txtSAddr1 = New System.Windows.Forms.TextBox()
        Me.txtSAddr2 = New System.Windows.Forms.TextBox()
        Me.txtSCity = New System.Windows.Forms.TextBox()
        Me.txtSProvince = New System.Windows.Forms.TextBox()
        Me.txtSPostalCode = New System.Windows.Forms.TextBox()
        Me.txtSCountry = New System.Windows.Forms.TextBox()
        Me.txtSAtten = New System.Windows.Forms.TextBox()
        Me.C1DInvDate = New C1.Win.C1Input.C1DateEdit()
        Me.C1DDueDate = New C1.Win.C1Input.C1DateEdit()
        Me.txtPONum = New System.Windows.Forms.TextBox()
        Me.txtEmpCode = New System.Windows.Forms.TextBox()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        Me.ChkPst = New System.Windows.Forms.CheckBox()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblInvoice = New System.Windows.Forms.Label()
        Me.lblEmpName = New System.Windows.Forms.Label()
        CType(Me.C1DInvDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DDueDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.txtCust_Id.Location = New System.Drawing.Point(115, 40)
        Me.txtCust_Id.Name = "txtCust_Id"
        Me.txtCust_Id.Size = New System.Drawing.Size(200, 21)
        Me.txtCust_Id.TabIndex = 0
        Me.txtCust_Id.MaxLength = 20
        Me.txtBName.Location = New System.Drawing.Point(115, 66)
        Me.txtBName.Name = "txtBName"
        Me.txtBName.Size = New System.Drawing.Size(200, 21)
        Me.txtBName.TabIndex = 1
        Me.txtBName.MaxLength = 50
        Me.txtBAddr1.Location = New System.Drawing.Point(115, 92)
        Me.txtBAddr1.Name = "txtBAddr1"
        Me.txtBAddr1.Size = New System.Drawing.Size(200, 21)
        Me.txtBAddr1.TabIndex = 2
        Me.txtBAddr1.MaxLength = 40
        Me.txtBAddr2.Location = New System.Drawing.Point(115, 118)
        Me.txtBAddr2.Name = "txtBAddr2"
        Me.txtBAddr2.Size = New System.Drawing.Size(200, 21)
        Me.txtBAddr2.TabIndex = 3
        Me.txtBAddr2.MaxLength = 40
        Me.txtBCity.Location = New System.Drawing.Point(115, 144)
        Me.txtBCity.Name = "txtBCity"
        Me.txtBCity.Size = New System.Drawing.Size(200, 21)
        Me.txtBCity.TabIndex = 4
        Me.txtBCity.MaxLength = 30
        Me.txtBProvince.Location = New System.Drawing.Point(115, 170)
        Me.txtBProvince.Name = "txtBProvince"
        Me.txtBProvince.Size = New System.Drawing.Size(200, 21)
        Me.txtBProvince.TabIndex = 5
        Me.txtBProvince.MaxLength = 20
        Me.txtBPostalCode.Location = New System.Drawing.Point(115, 196)
        Me.txtBPostalCode.Name = "txtBPostalCode"
        Me.txtBPostalCode.Size = New System.Drawing.Size(200, 21)
        Me.txtBPostalCode.TabIndex = 6
        Me.txtBPostalCode.MaxLength = 11
        Me.txtBAtten.Location = New System.Drawing.Point(115, 222)
        Me.txtBAtten.Name = "txtBAtten"
        Me.txtBAtten.Size = New System.Drawing.Size(200, 21)
        Me.txtBAtten.TabIndex = 7
        Me.txtBAtten.MaxLength = 40
        Me.txtPhone.Location = New System.Drawing.Point(115, 248)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(200, 21)
        Me.txtPhone.TabIndex = 8
        Me.txtPhone.MaxLength = 14
        Me.txtSName.Location = New System.Drawing.Point(435, 40)
        Me.txtSName.Name = "txtSName"
        Me.txtSName.Size = New System.Drawing.Size(200, 21)
        Me.txtSName.TabIndex = 9
        Me.txtSName.MaxLength = 50
        Me.txtSAddr1.Location = New System.Drawing.Point(435, 66)
        Me.txtSAddr1.Name = "txtSAddr1"
        Me.txtSAddr1.Size = New System.Drawing.Size(200, 21)
        Me.txtSAddr1.TabIndex = 10
        Me.txtSAddr1.MaxLength = 40
        Me.txtSAddr2.Location = New System.Drawing.Point(435, 92)
        Me.txtSAddr2.Name = "txtSAddr2"
        Me.txtSAddr2.Size = New System.Drawing.Size(200, 21)
        Me.txtSAddr2.TabIndex = 11
        Me.txtSAddr2.MaxLength = 40
        Me.txtSCity.Location = New System.Drawing.Point(435, 118)
        Me.txtSCity.Name = "txtSCity"
        Me.txtSCity.Size = New System.Drawing.Size(200, 21)
        Me.txtSCity.TabIndex = 12
        Me.txtSCity.MaxLength = 30
        Me.txtSProvince.Location = New System.Drawing.Point(435, 144)
        Me.txtSProvince.Name = "txtSProvince"
        Me.txtSProvince.Size = New System.Drawing.Size(200, 21)
        Me.txtSProvince.TabIndex = 13
        Me.txtSProvince.MaxLength = 20
        Me.txtSPostalCode.Location = New System.Drawing.Point(435, 170)
        Me.txtSPostalCode.Name = "txtSPostalCode"
        Me.txtSPostalCode.Size = New System.Drawing.Size(200, 21)
        Me.txtSPostalCode.TabIndex = 14
        Me.txtSPostalCode.MaxLength = 11
        Me.txtSCountry.Location = New System.Drawing.Point(435, 196)
        Me.txtSCountry.Name = "txtSCountry"
        Me.txtSCountry.Size = New System.Drawing.Size(200, 21)
        Me.txtSCountry.TabIndex = 15
        Me.txtSCountry.MaxLength = 30
        Me.txtSAtten.Location = New System.Drawing.Point(435, 222)
        Me.txtSAtten.Name = "txtSAtten"
        Me.txtSAtten.Size = New System.Drawing.Size(200, 21)
        Me.txtSAtten.TabIndex = 16
        Me.txtSAtten.MaxLength = 40
        Me.C1DInvDate.Location = New System.Drawing.Point(115, 280)
        Me.C1DInvDate.Name = "C1DInvDate"
        Me.C1DInvDate.Size = New System.Drawing.Size(120, 21)
        Me.C1DInvDate.TabIndex = 17
        Me.C1DDueDate.Location = New System.Drawing.Point(435, 280)
        Me.C1DDueDate.Name = "C1DDueDate"
        Me.C1DDueDate.Size = New System.Drawing.Size(120, 21)
        Me.C1DDueDate.TabIndex = 18
        Me.txtPONum.Location = New System.Drawing.Point(115, 306)
        Me.txtPONum.Name = "txtPONum"
        Me.txtPONum.Size = New System.Drawing.Size(200, 21)
        Me.txtPONum.TabIndex = 19
        Me.txtPONum.MaxLength = 20
        Me.txtEmpCode.Location = New System.Drawing.Point(435, 306)
        Me.txtEmpCode.Name = "txtEmpCode"
        Me.txtEmpCode.Size = New System.Drawing.Size(120, 21)
        Me.txtEmpCode.TabIndex = 20
        Me.txtEmpCode.MaxLength = 20
        Me.txtRemarks.Location = New System.Drawing.Point(115, 332)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(200, 21)
        Me.txtRemarks.TabIndex = 21
        Me.txtRemarks.MaxLength = 100
        Me.ChkPst.Location = New System.Drawing.Point(115, 358)
        Me.ChkPst.Name = "ChkPst"
        Me.ChkPst.Size = New System.Drawing.Size(300, 20)
        Me.ChkPst.TabIndex = 22
        Me.ChkPst.Text = "Charge State/Provincial Sales Tax"
        Me.txtNotes.Location = New System.Drawing.Point(115, 382)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(520, 60)
        Me.txtNotes.TabIndex = 23
        Me.txtNotes.Multiline = True
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.btnSave.Location = New System.Drawing.Point(200, 452)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 27)
        Me.btnSave.TabIndex = 24
        Me.btnSave.Text = "&Save"
        Me.btnCancel.Location = New System.Drawing.Point(350, 452)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 27)
        Me.btnCancel.TabIndex = 25
        Me.btnCancel.Text = "&Cancel"
        Me.lblInvoice.Location = New System.Drawing.Point(115, 12)
        Me.lblInvoice.Name = "lblInvoice"
        Me.lblInvoice.Size = New System.Drawing.Size(120, 18)
        Me.lblInvoice.TabIndex = 26
        Me.lblEmpName.Location = New System.Drawing.Point(435, 334)
        Me.lblEmpName.Name = "lblEmpName"
        Me.lblEmpName.Size = New System.Drawing.Size(200, 18)
        Me.lblEmpName.TabIndex = 27
        '
        'InvHead
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(650, 490)
        Me.Controls.Add(Me.txtCust_Id)
        Me.Controls.Add(Me.txtBName)
        Me.Controls.Add(Me.txtBAddr1)
        Me.Controls.Add(Me.txtBAddr2)
        Me.Controls.Add(Me.txtBCity)
        Me.Controls.Add(Me.txtBProvince)
        Me.Controls.Add(Me.txtBPostalCode)
        Me.Controls.Add(Me.txtBAtten)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.txtSName)
        Me.Controls.Add(Me.txtSAddr1)
        Me.Controls.Add(Me.txtSAddr2)
        Me.Controls.Add(Me.txtSCity)
        Me.Controls.Add(Me.txtSProvince)
        Me.Controls.Add(Me.txtSPostalCode)
        Me.Controls.Add(Me.txtSCountry)
        Me.Controls.Add(Me.txtSAtten)
        Me.Controls.Add(Me.C1DInvDate)
        Me.Controls.Add(Me.C1DDueDate)
        Me.Controls.Add(Me.txtPONum)
        Me.Controls.Add(Me.txtEmpCode)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.ChkPst)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblInvoice)
        Me.Controls.Add(Me.lblEmpName)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Invoice #:", .Location = New System.Drawing.Point(10, 12), .Size = New System.Drawing.Size(103, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Customer Code:", .Location = New System.Drawing.Point(10, 42), .Size = New System.Drawing.Size(103, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Bill To Name:", .Location = New System.Drawing.Point(10, 68), .Size = New System.Drawing.Size(103, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Address:", .Location = New System.Drawing.Point(10, 94), .Size = New System.Drawing.Size(103, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "City:", .Location = New System.Drawing.Point(10, 146), .Size = New System.Drawing.Size(103, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Prov./State:", .Location = New System.Drawing.Point(10, 172), .Size = New System.Drawing.Size(103, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Postal Code:", .Location = New System.Drawing.Point(10, 198), .Size = New System.Drawing.Size(103, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Attention:", .Location = New System.Drawing.Point(10, 224), .Size = New System.Drawing.Size(103, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Phone:", .Location = New System.Drawing.Point(10, 250), .Size = New System.Drawing.Size(103, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Ship To Name:", .Location = New System.Drawing.Point(330, 42), .Size = New System.Drawing.Size(103, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Address:", .Location = New System.Drawing.Point(330, 68), .Size = New System.Drawing.Size(103, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "City:", .Location = New System.Drawing.Point(330, 120), .Size = New System.Drawing.Size(103, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Prov./State:", .Location = New System.Drawing.Point(330, 146), .Size = New System.Drawing.Size(103, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Postal Code:", .Location = New System.Drawing.Point(330, 172), .Size = New System.Drawing.Size(103, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Country:", .Location = New System.Drawing.Point(330, 198), .Size = New System.Drawing.Size(103, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Attention:", .Location = New System.Drawing.Point(330, 224), .Size = New System.Drawing.Size(103, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Invoice Date:", .Location = New System.Drawing.Point(10, 282), .Size = New System.Drawing.Size(103, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Due Date:", .Location = New System.Drawing.Point(330, 282), .Size = New System.Drawing.Size(103, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "P.O. #:", .Location = New System.Drawing.Point(10, 308), .Size = New System.Drawing.Size(103, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Salesperson:", .Location = New System.Drawing.Point(330, 308), .Size = New System.Drawing.Size(103, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Remarks:", .Location = New System.Drawing.Point(10, 334), .Size = New System.Drawing.Size(103, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Notes:", .Location = New System.Drawing.Point(10, 384), .Size = New System.Drawing.Size(103, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InvHead"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invoice Header"
        CType(Me.C1DInvDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DDueDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtCust_Id As System.Windows.Forms.TextBox
    Friend WithEvents txtBName As System.Windows.Forms.TextBox
    Friend WithEvents txtBAddr1 As System.Windows.Forms.TextBox
    Friend WithEvents txtBAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents txtBCity As System.Windows.Forms.TextBox
    Friend WithEvents txtBProvince As System.Windows.Forms.TextBox
    Friend WithEvents txtBPostalCode As System.Windows.Forms.TextBox
    Friend WithEvents txtBAtten As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtSName As System.Windows.Forms.TextBox
    Friend WithEvents txtSAddr1 As System.Windows.Forms.TextBox
    Friend WithEvents txtSAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSCity As System.Windows.Forms.TextBox
    Friend WithEvents txtSProvince As System.Windows.Forms.TextBox
    Friend WithEvents txtSPostalCode As System.Windows.Forms.TextBox
    Friend WithEvents txtSCountry As System.Windows.Forms.TextBox
    Friend WithEvents txtSAtten As System.Windows.Forms.TextBox
    Friend WithEvents C1DInvDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents C1DDueDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents txtPONum As System.Windows.Forms.TextBox
    Friend WithEvents txtEmpCode As System.Windows.Forms.TextBox
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents ChkPst As System.Windows.Forms.CheckBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblInvoice As System.Windows.Forms.Label
    Friend WithEvents lblEmpName As System.Windows.Forms.Label
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
