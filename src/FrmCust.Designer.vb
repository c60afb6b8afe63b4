<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCust
#Region "Windows Form Designer generated code "
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCust))
        Me.CustMenu = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuCustOutBal = New System.Windows.Forms.MenuItem
        Me.mnuCustBadDebt = New System.Windows.Forms.MenuItem
        Me.mnuCustEnvelope = New System.Windows.Forms.MenuItem
        Me.mnuCustPrint = New System.Windows.Forms.MenuItem
        Me.mnuCustPrintOutStandingList = New System.Windows.Forms.MenuItem
        Me.mnuCustPrintOutStandingListByInvDate = New System.Windows.Forms.MenuItem
        Me.mnuCustExit = New System.Windows.Forms.MenuItem
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtSchName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.btnDel = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.txtSchCode = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.gbHorvRule = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TBarSCust = New System.Windows.Forms.ToolStrip
        Me.TBBalance = New System.Windows.Forms.ToolStripButton
        Me.TBBadDebt = New System.Windows.Forms.ToolStripButton
        Me.TBEnvelope = New System.Windows.Forms.ToolStripButton
        Me.TBPrint = New System.Windows.Forms.ToolStripButton
        Me.TBExit = New System.Windows.Forms.ToolStripButton
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.DbGCust = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider
        Me.TBarSCust.SuspendLayout()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DbGCust, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CustMenu
        '
        Me.CustMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCustOutBal, Me.mnuCustBadDebt, Me.mnuCustEnvelope, Me.mnuCustPrint, Me.mnuCustExit})
        '
        'mnuCustOutBal
        '
        Me.mnuCustOutBal.Index = 0
        Me.mnuCustOutBal.Text = "Ba&lance"
        '
        'mnuCustBadDebt
        '
        Me.mnuCustBadDebt.Index = 1
        Me.mnuCustBadDebt.Text = "&Bad Debt"
        '
        'mnuCustEnvelope
        '
        Me.mnuCustEnvelope.Index = 2
        Me.mnuCustEnvelope.Text = "&Envelope"
        '
        'mnuCustPrint
        '
        Me.mnuCustPrint.Index = 3
        Me.mnuCustPrint.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCustPrintOutStandingList, Me.mnuCustPrintOutStandingListByInvDate})
        Me.mnuCustPrint.Text = "&Print"
        '
        'mnuCustPrintOutStandingList
        '
        Me.mnuCustPrintOutStandingList.Index = 0
        Me.mnuCustPrintOutStandingList.Text = "Print &Customer Outstanding Invoice List"
        '
        'mnuCustPrintOutStandingListByInvDate
        '
        Me.mnuCustPrintOutStandingListByInvDate.Index = 1
        Me.mnuCustPrintOutStandingListByInvDate.Text = "Print Customer Outstanding Invoice List by &Invoice Date"
        '
        'mnuCustExit
        '
        Me.mnuCustExit.Index = 4
        Me.mnuCustExit.Text = "E&xit"
        '
        'txtSchName
        '
        Me.txtSchName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSchName, "GenInv_Form_FrmCust.htm#FrmCust_txtSchName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSchName, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchName.Location = New System.Drawing.Point(821, 43)
        Me.txtSchName.MaxLength = 50
        Me.txtSchName.Name = "txtSchName"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSchName, True)
        Me.txtSchName.Size = New System.Drawing.Size(402, 21)
        Me.txtSchName.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "GenInv_Form_FrmCust.htm#FrmCust_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(617, 43)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(207, 18)
        Me.Label2.TabIndex = 80
        Me.Label2.Text = "Search by Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnBrowse
        '
        Me.btnBrowse.AccessibleDescription = ""
        Me.btnBrowse.AccessibleName = ""
        Me.btnBrowse.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnBrowse, "GenInv_Form_FrmCust.htm#FrmCust_btnBrowse")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnBrowse, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnBrowse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBrowse.Location = New System.Drawing.Point(1078, 559)
        Me.btnBrowse.Name = "btnBrowse"
        Me.CNetHelpProvider.SetShowHelp(Me.btnBrowse, True)
        Me.btnBrowse.Size = New System.Drawing.Size(85, 27)
        Me.btnBrowse.TabIndex = 7
        Me.btnBrowse.Text = "&View All"
        Me.btnBrowse.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.BtnExit, "GenInv_Form_FrmCust.htm#FrmCust_BtnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(875, 561)
        Me.BtnExit.Name = "BtnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(85, 27)
        Me.BtnExit.TabIndex = 6
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'btnDel
        '
        Me.btnDel.AccessibleDescription = ""
        Me.btnDel.AccessibleName = ""
        Me.btnDel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnDel, "GenInv_Form_FrmCust.htm#FrmCust_btnDel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnDel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnDel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDel.Location = New System.Drawing.Point(644, 561)
        Me.btnDel.Name = "btnDel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnDel, True)
        Me.btnDel.Size = New System.Drawing.Size(85, 27)
        Me.btnDel.TabIndex = 5
        Me.btnDel.Text = "&Delete"
        Me.btnDel.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.AccessibleDescription = ""
        Me.btnEdit.AccessibleName = ""
        Me.btnEdit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnEdit, "GenInv_Form_FrmCust.htm#FrmCust_btnEdit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEdit.Location = New System.Drawing.Point(231, 561)
        Me.btnEdit.Name = "btnEdit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnEdit, True)
        Me.btnEdit.Size = New System.Drawing.Size(85, 27)
        Me.btnEdit.TabIndex = 3
        Me.btnEdit.Text = "&Edit"
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btnAdd
        '
        Me.btnAdd.AccessibleDescription = ""
        Me.btnAdd.AccessibleName = ""
        Me.btnAdd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnAdd, "GenInv_Form_FrmCust.htm#FrmCust_btnAdd")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnAdd, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(434, 561)
        Me.btnAdd.Name = "btnAdd"
        Me.CNetHelpProvider.SetShowHelp(Me.btnAdd, True)
        Me.btnAdd.Size = New System.Drawing.Size(85, 27)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'txtSchCode
        '
        Me.txtSchCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSchCode, "GenInv_Form_FrmCust.htm#FrmCust_txtSchCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSchCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchCode.Location = New System.Drawing.Point(353, 43)
        Me.txtSchCode.MaxLength = 20
        Me.txtSchCode.Name = "txtSchCode"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSchCode, True)
        Me.txtSchCode.Size = New System.Drawing.Size(255, 21)
        Me.txtSchCode.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "GenInv_Form_FrmCust.htm#FrmCust_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(149, 43)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(207, 18)
        Me.Label1.TabIndex = 77
        Me.Label1.Text = "Search by Customer Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "GenInv_Form_FrmCust.htm#FrmCust_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 547)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(1407, 2)
        Me.gbHorvRule.TabIndex = 76
        Me.gbHorvRule.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "GenInv_Form_FrmCust.htm#FrmCust_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 82)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(1407, 2)
        Me.GroupBox1.TabIndex = 169
        Me.GroupBox1.TabStop = False
        '
        'TBarSCust
        '
        Me.TBarSCust.BackColor = System.Drawing.Color.LightBlue
        Me.CNetHelpProvider.SetHelpKeyword(Me.TBarSCust, "GenInv_Form_FrmCust.htm#FrmCust_TBarSCust")
        Me.CNetHelpProvider.SetHelpNavigator(Me.TBarSCust, System.Windows.Forms.HelpNavigator.Topic)
        Me.TBarSCust.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.TBarSCust.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TBBalance, Me.TBBadDebt, Me.TBEnvelope, Me.TBPrint, Me.TBExit})
        Me.TBarSCust.Location = New System.Drawing.Point(0, 0)
        Me.TBarSCust.Name = "TBarSCust"
        Me.CNetHelpProvider.SetShowHelp(Me.TBarSCust, True)
        Me.TBarSCust.Size = New System.Drawing.Size(1401, 27)
        Me.TBarSCust.TabIndex = 170
        '
        'TBBalance
        '
        Me.TBBalance.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBBalance.Image = CType(resources.GetObject("TBBalance.Image"), System.Drawing.Image)
        Me.TBBalance.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBBalance.Name = "TBBalance"
        Me.TBBalance.Size = New System.Drawing.Size(24, 24)
        Me.TBBalance.Text = "Balance"
        Me.TBBalance.ToolTipText = "Outstanding Balance"
        '
        'TBBadDebt
        '
        Me.TBBadDebt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.TBBadDebt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBBadDebt.Image = CType(resources.GetObject("TBBadDebt.Image"), System.Drawing.Image)
        Me.TBBadDebt.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBBadDebt.Name = "TBBadDebt"
        Me.TBBadDebt.Size = New System.Drawing.Size(24, 24)
        Me.TBBadDebt.Text = "Bad Debt"
        Me.TBBadDebt.ToolTipText = "Bad Debt"
        '
        'TBEnvelope
        '
        Me.TBEnvelope.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBEnvelope.Image = CType(resources.GetObject("TBEnvelope.Image"), System.Drawing.Image)
        Me.TBEnvelope.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBEnvelope.Name = "TBEnvelope"
        Me.TBEnvelope.Size = New System.Drawing.Size(24, 24)
        Me.TBEnvelope.Text = "Envelope"
        Me.TBEnvelope.ToolTipText = "Print Address on Envelope"
        '
        'TBPrint
        '
        Me.TBPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBPrint.Image = CType(resources.GetObject("TBPrint.Image"), System.Drawing.Image)
        Me.TBPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBPrint.Name = "TBPrint"
        Me.TBPrint.Size = New System.Drawing.Size(24, 24)
        Me.TBPrint.Text = "Invoice"
        Me.TBPrint.ToolTipText = "Print Outstanding Invoice List"
        '
        'TBExit
        '
        Me.TBExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBExit.Image = CType(resources.GetObject("TBExit.Image"), System.Drawing.Image)
        Me.TBExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBExit.Name = "TBExit"
        Me.TBExit.Size = New System.Drawing.Size(24, 24)
        Me.TBExit.Text = "Exit"
        Me.TBExit.ToolTipText = "Close and Exit Customer Screen"
        '
        'DbGCust
        '
        Me.DbGCust.AllowUpdate = False
        Me.DbGCust.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGCust.Caption = "Customer List"
        Me.DbGCust.CaptionHeight = 17
        Me.DbGCust.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGCust.ForeColor = System.Drawing.Color.Red
        Me.DbGCust.GroupByCaption = "Drag a column header here to group by that column"
        Me.CNetHelpProvider.SetHelpKeyword(Me.DbGCust, "GenInv_Form_FrmCust.htm#FrmCust_DbGCust")
        Me.CNetHelpProvider.SetHelpNavigator(Me.DbGCust, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGCust.Images.Add(CType(resources.GetObject("DbGCust.Images"), System.Drawing.Image))
        Me.DbGCust.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGCust.Location = New System.Drawing.Point(11, 92)
        Me.DbGCust.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGCust.Name = "DbGCust"
        Me.DbGCust.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGCust.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGCust.PreviewInfo.ZoomFactor = 75
        Me.DbGCust.PrintInfo.PageSettings = CType(resources.GetObject("DbGCust.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DbGCust.PropBag = resources.GetString("DbGCust.PropBag")
        Me.DbGCust.RowHeight = 18
        Me.DbGCust.RowSubDividerColor = System.Drawing.Color.White
        Me.CNetHelpProvider.SetShowHelp(Me.DbGCust, True)
        Me.DbGCust.Size = New System.Drawing.Size(1385, 449)
        Me.DbGCust.TabIndex = 2
        Me.DbGCust.Text = "Customer List"
        Me.DbGCust.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2007Blue
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "JALDANIX_System.chm"
        '
        'FrmCust
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(1401, 598)
        Me.Controls.Add(Me.TBarSCust)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.DbGCust)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.txtSchName)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSchCode)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "GenInv_Form_FrmCust.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Menu = Me.CustMenu
        Me.Name = "FrmCust"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer Maintenance"
        Me.TBarSCust.ResumeLayout(False)
        Me.TBarSCust.PerformLayout()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DbGCust, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TBarSCust As System.Windows.Forms.ToolStrip
    Friend WithEvents TBBalance As System.Windows.Forms.ToolStripButton
    Friend WithEvents TBBadDebt As System.Windows.Forms.ToolStripButton
    Friend WithEvents TBPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents mnuCustEnvelope As System.Windows.Forms.MenuItem
    Friend WithEvents TBEnvelope As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuCustPrintOutStandingListByInvDate As System.Windows.Forms.MenuItem
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents TBExit As System.Windows.Forms.ToolStripButton
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents mnuCustPrint As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCustBadDebt As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCustExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCustPrintOutStandingList As System.Windows.Forms.MenuItem
    Friend WithEvents CustMenu As System.Windows.Forms.MainMenu
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents txtSchName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents txtSchCode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents DbGCust As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents mnuCustOutBal As System.Windows.Forms.MenuItem
#End Region 
End Class
