<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrFaxCover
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

    Friend WithEvents TSMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents TBPreview As System.Windows.Forms.ToolStripButton
    Friend WithEvents TBPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents TBEMail As System.Windows.Forms.ToolStripButton
    Friend WithEvents TBExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents txtTo As System.Windows.Forms.TextBox
    Friend WithEvents lblAttn As System.Windows.Forms.Label
    Friend WithEvents txtAttn As System.Windows.Forms.TextBox
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents txtFrom As System.Windows.Forms.TextBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents txtDate As System.Windows.Forms.TextBox
    Friend WithEvents lblPages As System.Windows.Forms.Label
    Friend WithEvents txtPages As System.Windows.Forms.TextBox
    Friend WithEvents lblRe As System.Windows.Forms.Label
    Friend WithEvents txtRe As System.Windows.Forms.TextBox
    Friend WithEvents RLetter As System.Windows.Forms.RichTextBox
    Friend WithEvents Pdoc As C1.C1Preview.C1PrintDocument
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TSMenu = New System.Windows.Forms.ToolStrip()
        Me.TBPreview = New System.Windows.Forms.ToolStripButton()
        Me.TBPrint = New System.Windows.Forms.ToolStripButton()
        Me.TBEMail = New System.Windows.Forms.ToolStripButton()
        Me.TBExit = New System.Windows.Forms.ToolStripButton()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.txtTo = New System.Windows.Forms.TextBox()
        Me.lblAttn = New System.Windows.Forms.Label()
        Me.txtAttn = New System.Windows.Forms.TextBox()
        Me.lblFax = New System.Windows.Forms.Label()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.txtFrom = New System.Windows.Forms.TextBox()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.txtDate = New System.Windows.Forms.TextBox()
        Me.lblPages = New System.Windows.Forms.Label()
        Me.txtPages = New System.Windows.Forms.TextBox()
        Me.lblRe = New System.Windows.Forms.Label()
        Me.txtRe = New System.Windows.Forms.TextBox()
        Me.RLetter = New System.Windows.Forms.RichTextBox()
        Me.Pdoc = New C1.C1Preview.C1PrintDocument()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TSMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'TSMenu
        '
        Me.TSMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TBPreview, Me.TBPrint, Me.TBEMail, Me.TBExit})
        Me.TSMenu.Location = New System.Drawing.Point(0, 0)
        Me.TSMenu.Name = "TSMenu"
        Me.TSMenu.Size = New System.Drawing.Size(760, 25)
        '
        'TBPreview
        '
        Me.TBPreview.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TBPreview.Name = "TBPreview"
        Me.TBPreview.Text = "Preview"
        Me.TBPreview.ToolTipText = "Preview Fax Cover Sheet"
        '
        'TBPrint
        '
        Me.TBPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TBPrint.Name = "TBPrint"
        Me.TBPrint.Text = "Print"
        Me.TBPrint.ToolTipText = "Print Fax Cover Sheet"
        '
        'TBEMail
        '
        Me.TBEMail.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TBEMail.Name = "TBEMail"
        Me.TBEMail.Text = "E-Mail"
        Me.TBEMail.ToolTipText = "E-Mail as PDF File"
        '
        'TBExit
        '
        Me.TBExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TBExit.Name = "TBExit"
        Me.TBExit.Text = "Exit"
        Me.TBExit.ToolTipText = "Close Screen"
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(10, 40)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(80, 18)
        Me.lblTo.Text = "To:"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTo
        '
        Me.txtTo.Location = New System.Drawing.Point(95, 38)
        Me.txtTo.MaxLength = 60
        Me.txtTo.Name = "txtTo"
        Me.txtTo.Size = New System.Drawing.Size(270, 21)
        Me.txtTo.TabIndex = 0
        '
        'lblAttn
        '
        Me.lblAttn.Location = New System.Drawing.Point(380, 40)
        Me.lblAttn.Name = "lblAttn"
        Me.lblAttn.Size = New System.Drawing.Size(80, 18)
        Me.lblAttn.Text = "Attn:"
        Me.lblAttn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAttn
        '
        Me.txtAttn.Location = New System.Drawing.Point(465, 38)
        Me.txtAttn.MaxLength = 60
        Me.txtAttn.Name = "txtAttn"
        Me.txtAttn.Size = New System.Drawing.Size(270, 21)
        Me.txtAttn.TabIndex = 1
        '
        'lblFax
        '
        Me.lblFax.Location = New System.Drawing.Point(10, 67)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(80, 18)
        Me.lblFax.Text = "Fax #:"
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(95, 65)
        Me.txtFax.MaxLength = 60
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(270, 21)
        Me.txtFax.TabIndex = 2
        '
        'lblPhone
        '
        Me.lblPhone.Location = New System.Drawing.Point(380, 67)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(80, 18)
        Me.lblPhone.Text = "Phone #:"
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(465, 65)
        Me.txtPhone.MaxLength = 60
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(270, 21)
        Me.txtPhone.TabIndex = 3
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(10, 94)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(80, 18)
        Me.lblFrom.Text = "From:"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFrom
        '
        Me.txtFrom.Location = New System.Drawing.Point(95, 92)
        Me.txtFrom.MaxLength = 60
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.Size = New System.Drawing.Size(270, 21)
        Me.txtFrom.TabIndex = 4
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(380, 94)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(80, 18)
        Me.lblDate.Text = "Date:"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDate
        '
        Me.txtDate.Location = New System.Drawing.Point(465, 92)
        Me.txtDate.MaxLength = 60
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(270, 21)
        Me.txtDate.TabIndex = 5
        '
        'lblPages
        '
        Me.lblPages.Location = New System.Drawing.Point(10, 121)
        Me.lblPages.Name = "lblPages"
        Me.lblPages.Size = New System.Drawing.Size(80, 18)
        Me.lblPages.Text = "Pages:"
        Me.lblPages.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPages
        '
        Me.txtPages.Location = New System.Drawing.Point(95, 119)
        Me.txtPages.MaxLength = 60
        Me.txtPages.Name = "txtPages"
        Me.txtPages.Size = New System.Drawing.Size(270, 21)
        Me.txtPages.TabIndex = 6
        '
        'lblRe
        '
        Me.lblRe.Location = New System.Drawing.Point(380, 121)
        Me.lblRe.Name = "lblRe"
        Me.lblRe.Size = New System.Drawing.Size(80, 18)
        Me.lblRe.Text = "Re:"
        Me.lblRe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRe
        '
        Me.txtRe.Location = New System.Drawing.Point(465, 119)
        Me.txtRe.MaxLength = 60
        Me.txtRe.Name = "txtRe"
        Me.txtRe.Size = New System.Drawing.Size(270, 21)
        Me.txtRe.TabIndex = 7
        '
        'RLetter
        '
        Me.RLetter.AcceptsTab = True
        Me.RLetter.Location = New System.Drawing.Point(10, 150)
        Me.RLetter.Name = "RLetter"
        Me.RLetter.Size = New System.Drawing.Size(740, 380)
        Me.RLetter.TabIndex = 8
        Me.RLetter.Text = ""
        '
        'PrFaxCover
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.ClientSize = New System.Drawing.Size(760, 540)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.TSMenu, Me.lblTo, Me.txtTo, Me.lblAttn, Me.txtAttn, Me.lblFax, Me.txtFax, Me.lblPhone, Me.txtPhone, Me.lblFrom, Me.txtFrom, Me.lblDate, Me.txtDate, Me.lblPages, Me.txtPages, Me.lblRe, Me.txtRe, Me.RLetter})
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Name = "PrFaxCover"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Fax Cover Sheet"
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TSMenu.ResumeLayout(False)
        Me.TSMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
