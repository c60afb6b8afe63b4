<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ApVDet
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

    Friend WithEvents DbGPayDet As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ApVDet))
        Me.DbGPayDet = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.BtnExit = New System.Windows.Forms.Button
        Me.gbHorvRule = New System.Windows.Forms.GroupBox
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider
        CType(Me.DbGPayDet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DbGPayDet
        '
        Me.DbGPayDet.AllowUpdate = False
        Me.DbGPayDet.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGPayDet.Caption = "Payable Payment Detail"
        Me.DbGPayDet.CaptionHeight = 17
        Me.DbGPayDet.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGPayDet.ForeColor = System.Drawing.Color.Red
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.DbGPayDet, "GenInv_Form_ApVDet.htm#ApVDet_DbGPayDet")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.DbGPayDet, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGPayDet.Images.Add(CType(resources.GetObject("DbGPayDet.Images"), System.Drawing.Image))
        Me.DbGPayDet.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGPayDet.Location = New System.Drawing.Point(12, 12)
        Me.DbGPayDet.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGPayDet.Name = "DbGPayDet"
        Me.DbGPayDet.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGPayDet.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGPayDet.PreviewInfo.ZoomFactor = 75
        Me.DbGPayDet.PrintInfo.PageSettings = CType(resources.GetObject("DbGPayDet.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DbGPayDet.PropBag = resources.GetString("DbGPayDet.PropBag")
        Me.DbGPayDet.RowHeight = 18
        Me.DbGPayDet.RowSubDividerColor = System.Drawing.Color.White
        Me.SyraLioHelpProvider.SetShowHelp(Me.DbGPayDet, True)
        Me.DbGPayDet.Size = New System.Drawing.Size(820, 363)
        Me.DbGPayDet.TabIndex = 1
        Me.DbGPayDet.Text = "Payable Payment Detail"
        Me.DbGPayDet.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.BtnExit, "GenInv_Form_ApVDet.htm#ApVDet_BtnExit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(371, 392)
        Me.BtnExit.Name = "BtnExit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(85, 27)
        Me.BtnExit.TabIndex = 0
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.gbHorvRule, "GenInv_Form_ApVDet.htm#ApVDet_gbHorvRule")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 381)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.SyraLioHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(842, 3)
        Me.gbHorvRule.TabIndex = 76
        Me.gbHorvRule.TabStop = False
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "JALDANIX_System.chm"
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'ApVDet
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 13)
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(841, 435)
        Me.Controls.Add(Me.DbGPayDet)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.BtnExit)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "GenInv_Form_ApVDet.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ApVDet"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "View Payable Payment Detail"
        CType(Me.DbGPayDet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
