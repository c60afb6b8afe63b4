<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OnePay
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
        Me.lblInvoice = New System.Windows.Forms.Label()
        Me.lblOutStand = New System.Windows.Forms.Label()
        Me.C1DTransDate = New C1.Win.C1Input.C1DateEdit()
        Me.CmbPayType = New System.Windows.Forms.ComboBox()
        Me.txtCheqNo = New System.Windows.Forms.TextBox()
        Me.C1DChequeDate = New C1.Win.C1Input.C1DateEdit()
        Me.txtPaidBy = New System.Windows.Forms.TextBox()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.C1NAmount = New C1.Win.C1Input.C1NumericEdit()
        Me.btnPost = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        CType(Me.C1DTransDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DChequeDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.lblInvoice.Location = New System.Drawing.Point(135, 10)
        Me.lblInvoice.Name = "lblInvoice"
        Me.lblInvoice.Size = New System.Drawing.Size(400, 18)
        Me.lblInvoice.TabIndex = 0
        Me.lblOutStand.Location = New System.Drawing.Point(135, 34)
        Me.lblOutStand.Name = "lblOutStand"
        Me.lblOutStand.Size = New System.Drawing.Size(150, 18)
        Me.lblOutStand.TabIndex = 1
        Me.C1DTransDate.Location = New System.Drawing.Point(135, 60)
        Me.C1DTransDate.Name = "C1DTransDate"
        Me.C1DTransDate.Size = New System.Drawing.Size(120, 21)
        Me.C1DTransDate.TabIndex = 2
        Me.CmbPayType.Location = New System.Drawing.Point(135, 86)
        Me.CmbPayType.Name = "CmbPayType"
        Me.CmbPayType.Size = New System.Drawing.Size(200, 21)
        Me.CmbPayType.TabIndex = 3
        Me.CmbPayType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCheqNo.Location = New System.Drawing.Point(135, 112)
        Me.txtCheqNo.Name = "txtCheqNo"
        Me.txtCheqNo.Size = New System.Drawing.Size(200, 21)
        Me.txtCheqNo.TabIndex = 4
        Me.txtCheqNo.MaxLength = 20
        Me.C1DChequeDate.Location = New System.Drawing.Point(135, 138)
        Me.C1DChequeDate.Name = "C1DChequeDate"
        Me.C1DChequeDate.Size = New System.Drawing.Size(120, 21)
        Me.C1DChequeDate.TabIndex = 5
        Me.txtPaidBy.Location = New System.Drawing.Point(135, 164)
        Me.txtPaidBy.Name = "txtPaidBy"
        Me.txtPaidBy.Size = New System.Drawing.Size(300, 21)
        Me.txtPaidBy.TabIndex = 6
        Me.txtPaidBy.MaxLength = 50
        Me.txtNotes.Location = New System.Drawing.Point(135, 190)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(300, 21)
        Me.txtNotes.TabIndex = 7
        Me.txtNotes.MaxLength = 60
        Me.C1NAmount.Location = New System.Drawing.Point(135, 216)
        Me.C1NAmount.Name = "C1NAmount"
        Me.C1NAmount.Size = New System.Drawing.Size(120, 21)
        Me.C1NAmount.TabIndex = 8
        Me.C1NAmount.DataType = GetType(Double)
        Me.btnPost.Location = New System.Drawing.Point(120, 256)
        Me.btnPost.Name = "btnPost"
        Me.btnPost.Size = New System.Drawing.Size(100, 27)
        Me.btnPost.TabIndex = 9
        Me.btnPost.Text = "Pos&t"
        Me.btnCancel.Location = New System.Drawing.Point(260, 256)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 27)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "&Cancel"
        '
        'OnePay
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 295)
        Me.Controls.Add(Me.lblInvoice)
        Me.Controls.Add(Me.lblOutStand)
        Me.Controls.Add(Me.C1DTransDate)
        Me.Controls.Add(Me.CmbPayType)
        Me.Controls.Add(Me.txtCheqNo)
        Me.Controls.Add(Me.C1DChequeDate)
        Me.Controls.Add(Me.txtPaidBy)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.C1NAmount)
        Me.Controls.Add(Me.btnPost)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Invoice:", .Location = New System.Drawing.Point(10, 10), .Size = New System.Drawing.Size(123, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Outstanding:", .Location = New System.Drawing.Point(10, 34), .Size = New System.Drawing.Size(123, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Payment Date:", .Location = New System.Drawing.Point(10, 62), .Size = New System.Drawing.Size(123, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Payment Type:", .Location = New System.Drawing.Point(10, 88), .Size = New System.Drawing.Size(123, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Cheque/Ref #:", .Location = New System.Drawing.Point(10, 114), .Size = New System.Drawing.Size(123, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Cheque Date:", .Location = New System.Drawing.Point(10, 140), .Size = New System.Drawing.Size(123, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Paid By:", .Location = New System.Drawing.Point(10, 166), .Size = New System.Drawing.Size(123, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Notes:", .Location = New System.Drawing.Point(10, 192), .Size = New System.Drawing.Size(123, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Amount:", .Location = New System.Drawing.Point(10, 218), .Size = New System.Drawing.Size(123, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OnePay"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pay Displayed Invoice"
        CType(Me.C1DTransDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DChequeDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblInvoice As System.Windows.Forms.Label
    Friend WithEvents lblOutStand As System.Windows.Forms.Label
    Friend WithEvents C1DTransDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents CmbPayType As System.Windows.Forms.ComboBox
    Friend WithEvents txtCheqNo As System.Windows.Forms.TextBox
    Friend WithEvents C1DChequeDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents txtPaidBy As System.Windows.Forms.TextBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents C1NAmount As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents btnPost As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
