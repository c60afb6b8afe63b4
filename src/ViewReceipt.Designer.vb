Partial Class ViewReceipt
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblInvoice As System.Windows.Forms.Label
    Friend WithEvents DbGInvDet As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents btnReceipt As System.Windows.Forms.Button
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ViewReceipt))
        Me.btnReceipt = New System.Windows.Forms.Button()
        Me.lblInvoice = New System.Windows.Forms.Label()
        Me.DbGInvDet = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.DbGInvDet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnReceipt
        '
        Me.btnReceipt.AccessibleDescription = ""
        Me.btnReceipt.AccessibleName = ""
        Me.btnReceipt.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnReceipt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnReceipt, "GenInv_Form_ViewReceipt.htm#ViewReceipt_btnReceipt")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnReceipt, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnReceipt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnReceipt.Location = New System.Drawing.Point(316, 423)
        Me.btnReceipt.Name = "btnReceipt"
        Me.CNetHelpProvider.SetShowHelp(Me.btnReceipt, True)
        Me.btnReceipt.Size = New System.Drawing.Size(100, 27)
        Me.btnReceipt.TabIndex = 1
        Me.btnReceipt.Text = "&Print Receipt"
        Me.btnReceipt.UseVisualStyleBackColor = False
        '
        'lblInvoice
        '
        Me.lblInvoice.BackColor = System.Drawing.Color.LightBlue
        Me.lblInvoice.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInvoice.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblInvoice.Font = New System.Drawing.Font("Times New Roman", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoice.ForeColor = System.Drawing.Color.Maroon
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblInvoice, "GenInv_Form_ViewReceipt.htm#ViewReceipt_lblInvoice")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblInvoice, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInvoice.Location = New System.Drawing.Point(375, 7)
        Me.lblInvoice.Name = "lblInvoice"
        Me.CNetHelpProvider.SetShowHelp(Me.lblInvoice, True)
        Me.lblInvoice.Size = New System.Drawing.Size(155, 28)
        Me.lblInvoice.TabIndex = 150
        Me.lblInvoice.Text = "Invoice Number"
        Me.lblInvoice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DbGInvDet
        '
        Me.DbGInvDet.AllowUpdate = False
        Me.DbGInvDet.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGInvDet.Caption = "Invoice Receipts (Payments)"
        Me.DbGInvDet.CaptionHeight = 17
        Me.DbGInvDet.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGInvDet.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.DbGInvDet, "GenInv_Form_ViewReceipt.htm#ViewReceipt_DbGInvDet")
        Me.CNetHelpProvider.SetHelpNavigator(Me.DbGInvDet, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGInvDet.Images.Add(CType(resources.GetObject("DbGInvDet.Images"), System.Drawing.Image))
        Me.DbGInvDet.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGInvDet.Location = New System.Drawing.Point(0, 52)
        Me.DbGInvDet.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGInvDet.Name = "DbGInvDet"
        Me.DbGInvDet.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGInvDet.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGInvDet.PreviewInfo.ZoomFactor = 75.0R
        Me.DbGInvDet.PrintInfo.PageSettings = CType(resources.GetObject("DbGInvDet.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DbGInvDet.PropBag = resources.GetString("DbGInvDet.PropBag")
        Me.DbGInvDet.RowHeight = 18
        Me.DbGInvDet.RowSubDividerColor = System.Drawing.Color.White
        Me.CNetHelpProvider.SetShowHelp(Me.DbGInvDet, True)
        Me.DbGInvDet.Size = New System.Drawing.Size(928, 356)
        Me.DbGInvDet.TabIndex = 0
        Me.DbGInvDet.Text = "Invoice Receipts (Payments)"
        Me.DbGInvDet.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.BtnExit, "GenInv_Form_ViewReceipt.htm#ViewReceipt_BtnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(554, 423)
        Me.BtnExit.Name = "BtnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(100, 27)
        Me.BtnExit.TabIndex = 2
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "GenInv_Form_ViewReceipt.htm#ViewReceipt_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 415)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(930, 2)
        Me.gbHorvRule.TabIndex = 76
        Me.gbHorvRule.TabStop = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "JALDANIX_System.chm"
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'ViewReceipt
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(928, 461)
        Me.Controls.Add(Me.lblInvoice)
        Me.Controls.Add(Me.btnReceipt)
        Me.Controls.Add(Me.DbGInvDet)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "GenInv_Form_ViewReceipt.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ViewReceipt"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "View Invoice Receipts"
        CType(Me.DbGInvDet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
