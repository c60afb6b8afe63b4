<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HandShip
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HandShip))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.C1NHandShip = New C1.Win.C1Input.C1NumericEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NHandShip, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnSave, "GenInv_Form_HandShip.htm#HandShip_btnSave")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(160, 89)
        Me.btnSave.Name = "btnSave"
        Me.CNetHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(80, 26)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnCancel, "GenInv_Form_HandShip.htm#HandShip_btnCancel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(290, 90)
        Me.btnCancel.Name = "btnCancel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(80, 26)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'C1NHandShip
        '
        Me.C1NHandShip.BackColor = System.Drawing.Color.White
        Me.C1NHandShip.FormatType = C1.Win.C1Input.FormatTypeEnum.FixedPoint
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NHandShip, "GenInv_Form_HandShip.htm#HandShip_C1NHandShip")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NHandShip, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NHandShip.Location = New System.Drawing.Point(218, 45)
        Me.C1NHandShip.Name = "C1NHandShip"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NHandShip, True)
        Me.C1NHandShip.Size = New System.Drawing.Size(152, 20)
        Me.C1NHandShip.TabIndex = 0
        Me.C1NHandShip.Tag = "HANDSHIP"
        Me.C1NHandShip.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label5, "GenInv_Form_HandShip.htm#HandShip_Label5")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(39, 45)
        Me.Label5.Name = "Label5"
        Me.CNetHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(179, 18)
        Me.Label5.TabIndex = 233
        Me.Label5.Text = "Handling / Shipping Cost:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "GenInv_Form_HandShip.htm#HandShip_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 71)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(525, 2)
        Me.GroupBox1.TabIndex = 234
        Me.GroupBox1.TabStop = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "JALDANIX_System.chm"
        '
        'HandShip
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(522, 130)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.C1NHandShip)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.CNetHelpProvider.SetHelpKeyword(Me, "GenInv_Form_HandShip.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HandShip"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Handling and Shipping Charges"
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NHandShip, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents C1NHandShip As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider

End Class
