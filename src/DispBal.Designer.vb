<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DispBal
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblCustName As System.Windows.Forms.Label
    Friend WithEvents DbGBal As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents lblOwe As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblCustName = New System.Windows.Forms.Label()
        Me.DbGBal = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.lblOwe = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.DbGBal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCustName
        '
        Me.lblCustName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCustName.Location = New System.Drawing.Point(10, 12)
        Me.lblCustName.Size = New System.Drawing.Size(538, 21)
        Me.lblCustName.UseMnemonic = False
        '
        'DbGBal
        '
        Me.DbGBal.AllowUpdate = False
        Me.DbGBal.Caption = "Outstanding Invoices"
        Me.DbGBal.Location = New System.Drawing.Point(10, 40)
        Me.DbGBal.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGBal.Name = "DbGBal"
        Me.DbGBal.Size = New System.Drawing.Size(538, 260)
        Me.DbGBal.TabIndex = 0
        '
        'lblOwe
        '
        Me.lblOwe.ForeColor = System.Drawing.Color.Red
        Me.lblOwe.Location = New System.Drawing.Point(248, 308)
        Me.lblOwe.Size = New System.Drawing.Size(300, 21)
        Me.lblOwe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(10, 306)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 26)
        Me.btnExit.TabIndex = 1
        Me.btnExit.Text = "E&xit"
        '
        'DispBal
        '
        Me.CNetHelpProvider.HelpNamespace = "JALDANIX_System.chm"
        Me.CNetHelpProvider.SetHelpKeyword(Me, "GenInv_Form_DispBal.htm")
        Me.C1SLight.SetAutoResize(Me, True)
        Me.ClientSize = New System.Drawing.Size(558, 340)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCustName, Me.DbGBal, Me.lblOwe, Me.btnExit})
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DispBal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer Outstanding Balance"
        CType(Me.DbGBal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
