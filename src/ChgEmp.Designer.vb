Partial Class ChgEmp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents btnMerge As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtToEmpId As System.Windows.Forms.TextBox
    Friend WithEvents txtFromEmpId As System.Windows.Forms.TextBox
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents lblFromEmpId As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChgEmp))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.btnMerge = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.txtToEmpId = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFromEmpId = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblFromEmpId = New System.Windows.Forms.Label()
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.SkyBlue
        Me.lblMsg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblMsg, "GenInv_Form_ChgEmp.htm#ChgEmp_lblMsg")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblMsg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMsg.Location = New System.Drawing.Point(456, 40)
        Me.lblMsg.Name = "lblMsg"
        Me.CNetHelpProvider.SetShowHelp(Me.lblMsg, True)
        Me.lblMsg.Size = New System.Drawing.Size(416, 24)
        Me.lblMsg.TabIndex = 237
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMsg.Visible = False
        '
        'btnMerge
        '
        Me.btnMerge.AccessibleDescription = ""
        Me.btnMerge.AccessibleName = ""
        Me.btnMerge.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnMerge.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnMerge, "GenInv_Form_ChgEmp.htm#ChgEmp_btnMerge")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnMerge, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnMerge.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnMerge.Location = New System.Drawing.Point(278, 87)
        Me.btnMerge.Name = "btnMerge"
        Me.CNetHelpProvider.SetShowHelp(Me.btnMerge, True)
        Me.btnMerge.Size = New System.Drawing.Size(140, 28)
        Me.btnMerge.TabIndex = 2
        Me.btnMerge.Text = "&Change Employee ID"
        Me.btnMerge.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.AccessibleDescription = ""
        Me.btnExit.AccessibleName = ""
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnExit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnExit, "GenInv_Form_ChgEmp.htm#ChgEmp_btnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExit.Location = New System.Drawing.Point(510, 87)
        Me.btnExit.Name = "btnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(140, 28)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "GenInv_Form_ChgEmp.htm#ChgEmp_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 72)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(896, 2)
        Me.gbHorvRule.TabIndex = 236
        Me.gbHorvRule.TabStop = False
        '
        'txtToEmpId
        '
        Me.txtToEmpId.BackColor = System.Drawing.Color.White
        Me.txtToEmpId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtToEmpId.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtToEmpId, "GenInv_Form_ChgEmp.htm#ChgEmp_txtToEmpId")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtToEmpId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtToEmpId.Location = New System.Drawing.Point(224, 40)
        Me.txtToEmpId.MaxLength = 20
        Me.txtToEmpId.Name = "txtToEmpId"
        Me.CNetHelpProvider.SetShowHelp(Me.txtToEmpId, True)
        Me.txtToEmpId.Size = New System.Drawing.Size(224, 21)
        Me.txtToEmpId.TabIndex = 1
        Me.txtToEmpId.Tag = ""
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "GenInv_Form_ChgEmp.htm#ChgEmp_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(48, 40)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(176, 22)
        Me.Label1.TabIndex = 235
        Me.Label1.Text = "To Employee ID:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFromEmpId
        '
        Me.txtFromEmpId.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtFromEmpId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFromEmpId.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtFromEmpId, "GenInv_Form_ChgEmp.htm#ChgEmp_txtFromEmpId")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtFromEmpId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtFromEmpId.Location = New System.Drawing.Point(224, 8)
        Me.txtFromEmpId.MaxLength = 20
        Me.txtFromEmpId.Name = "txtFromEmpId"
        Me.CNetHelpProvider.SetShowHelp(Me.txtFromEmpId, True)
        Me.txtFromEmpId.Size = New System.Drawing.Size(224, 21)
        Me.txtFromEmpId.TabIndex = 0
        Me.txtFromEmpId.Tag = ""
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "GenInv_Form_ChgEmp.htm#ChgEmp_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(48, 8)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(176, 22)
        Me.Label3.TabIndex = 234
        Me.Label3.Text = "From Employee ID:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFromEmpId
        '
        Me.lblFromEmpId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFromEmpId.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblFromEmpId, "GenInv_Form_ChgEmp.htm#ChgEmp_lblFromEmpId")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblFromEmpId, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFromEmpId.Location = New System.Drawing.Point(456, 8)
        Me.lblFromEmpId.Name = "lblFromEmpId"
        Me.CNetHelpProvider.SetShowHelp(Me.lblFromEmpId, True)
        Me.lblFromEmpId.Size = New System.Drawing.Size(416, 20)
        Me.lblFromEmpId.TabIndex = 233
        Me.lblFromEmpId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFromEmpId.UseMnemonic = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "JALDANIX_System.chm"
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'ChgEmp
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 13)
        Me.ClientSize = New System.Drawing.Size(890, 127)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.btnMerge)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.txtToEmpId)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtFromEmpId)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblFromEmpId)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.CNetHelpProvider.SetHelpKeyword(Me, "GenInv_Form_ChgEmp.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ChgEmp"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change Employee ID"
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
