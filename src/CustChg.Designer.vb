<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustChg
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFromCust As System.Windows.Forms.TextBox
    Friend WithEvents lblFromCust As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtToCust As System.Windows.Forms.TextBox
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents btnMerge As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFromCust = New System.Windows.Forms.TextBox()
        Me.lblFromCust = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtToCust = New System.Windows.Forms.TextBox()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.btnMerge = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 12)
        Me.Label3.Size = New System.Drawing.Size(190, 18)
        Me.Label3.Text = "FROM Customer Code:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFromCust
        '
        Me.txtFromCust.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFromCust.Location = New System.Drawing.Point(205, 12)
        Me.txtFromCust.MaxLength = 20
        Me.txtFromCust.Name = "txtFromCust"
        Me.txtFromCust.Size = New System.Drawing.Size(224, 21)
        Me.txtFromCust.TabIndex = 0
        '
        'lblFromCust
        '
        Me.lblFromCust.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFromCust.Location = New System.Drawing.Point(440, 12)
        Me.lblFromCust.Size = New System.Drawing.Size(416, 21)
        Me.lblFromCust.UseMnemonic = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 40)
        Me.Label1.Size = New System.Drawing.Size(190, 18)
        Me.Label1.Text = "TO Customer Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtToCust
        '
        Me.txtToCust.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtToCust.Location = New System.Drawing.Point(205, 40)
        Me.txtToCust.MaxLength = 20
        Me.txtToCust.Name = "txtToCust"
        Me.txtToCust.Size = New System.Drawing.Size(224, 21)
        Me.txtToCust.TabIndex = 1
        '
        'lblMsg
        '
        Me.lblMsg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMsg.ForeColor = System.Drawing.Color.Red
        Me.lblMsg.Location = New System.Drawing.Point(440, 40)
        Me.lblMsg.Size = New System.Drawing.Size(416, 24)
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMsg.Visible = False
        '
        'btnMerge
        '
        Me.btnMerge.Location = New System.Drawing.Point(205, 80)
        Me.btnMerge.Name = "btnMerge"
        Me.btnMerge.Size = New System.Drawing.Size(224, 27)
        Me.btnMerge.TabIndex = 2
        Me.btnMerge.Text = "&Change Customer Code"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(560, 80)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(85, 27)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "E&xit"
        '
        'CustChg
        '
        Me.CNetHelpProvider.HelpNamespace = "JALDANIX_System.chm"
        Me.CNetHelpProvider.SetHelpKeyword(Me, "GenInv_Form_CustChg.htm")
        Me.C1SLight.SetAutoResize(Me, True)
        Me.ClientSize = New System.Drawing.Size(868, 120)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label3, Me.txtFromCust, Me.lblFromCust, Me.Label1, Me.txtToCust, Me.lblMsg, Me.btnMerge, Me.btnExit})
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "CustChg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change Customer Code"
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
