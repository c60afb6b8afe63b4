<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChgPass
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

    Friend WithEvents btnLogin As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtUserId As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNewPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtRetype As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChgPass))
        Me.btnLogin = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtUserId = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNewPassword = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtRetype = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnLogin
        '
        Me.btnLogin.AccessibleDescription = ""
        Me.btnLogin.AccessibleName = ""
        Me.btnLogin.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnLogin.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnLogin, "GenInv_Form_ChgPass.htm#ChgPass_btnLogin")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnLogin, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnLogin.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnLogin.Location = New System.Drawing.Point(32, 184)
        Me.btnLogin.Name = "btnLogin"
        Me.CNetHelpProvider.SetShowHelp(Me.btnLogin, True)
        Me.btnLogin.Size = New System.Drawing.Size(130, 27)
        Me.btnLogin.TabIndex = 4
        Me.btnLogin.Text = "&Change Password"
        Me.btnLogin.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.AccessibleDescription = ""
        Me.btnExit.AccessibleName = ""
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnExit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnExit, "GenInv_Form_ChgPass.htm#ChgPass_btnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExit.Location = New System.Drawing.Point(208, 184)
        Me.btnExit.Name = "btnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(130, 27)
        Me.btnExit.TabIndex = 5
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.gbHorvRule.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "GenInv_Form_ChgPass.htm#ChgPass_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 72)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(370, 2)
        Me.gbHorvRule.TabIndex = 44
        Me.gbHorvRule.TabStop = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "GenInv_Form_ChgPass.htm#ChgPass_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(21, 40)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(136, 19)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Current Password:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPassword
        '
        Me.txtPassword.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPassword, "GenInv_Form_ChgPass.htm#ChgPass_txtPassword")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPassword, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPassword.Location = New System.Drawing.Point(160, 40)
        Me.txtPassword.MaxLength = 12
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.CNetHelpProvider.SetShowHelp(Me.txtPassword, True)
        Me.txtPassword.Size = New System.Drawing.Size(152, 21)
        Me.txtPassword.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "GenInv_Form_ChgPass.htm#ChgPass_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(21, 16)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(136, 19)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Login  ID:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserId
        '
        Me.txtUserId.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtUserId, "GenInv_Form_ChgPass.htm#ChgPass_txtUserId")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtUserId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtUserId.Location = New System.Drawing.Point(160, 16)
        Me.txtUserId.MaxLength = 10
        Me.txtUserId.Name = "txtUserId"
        Me.CNetHelpProvider.SetShowHelp(Me.txtUserId, True)
        Me.txtUserId.Size = New System.Drawing.Size(120, 21)
        Me.txtUserId.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "GenInv_Form_ChgPass.htm#ChgPass_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(21, 101)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(136, 19)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "New Password:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNewPassword
        '
        Me.txtNewPassword.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtNewPassword, "GenInv_Form_ChgPass.htm#ChgPass_txtNewPassword")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtNewPassword, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtNewPassword.Location = New System.Drawing.Point(160, 101)
        Me.txtNewPassword.MaxLength = 12
        Me.txtNewPassword.Name = "txtNewPassword"
        Me.txtNewPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.CNetHelpProvider.SetShowHelp(Me.txtNewPassword, True)
        Me.txtNewPassword.Size = New System.Drawing.Size(152, 21)
        Me.txtNewPassword.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label4, "GenInv_Form_ChgPass.htm#ChgPass_Label4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(21, 128)
        Me.Label4.Name = "Label4"
        Me.CNetHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(136, 19)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = "Re-Type Password:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRetype
        '
        Me.txtRetype.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtRetype, "GenInv_Form_ChgPass.htm#ChgPass_txtRetype")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtRetype, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtRetype.Location = New System.Drawing.Point(160, 128)
        Me.txtRetype.MaxLength = 12
        Me.txtRetype.Name = "txtRetype"
        Me.txtRetype.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.CNetHelpProvider.SetShowHelp(Me.txtRetype, True)
        Me.txtRetype.Size = New System.Drawing.Size(152, 21)
        Me.txtRetype.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "GenInv_Form_ChgPass.htm#ChgPass_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 160)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(370, 2)
        Me.GroupBox1.TabIndex = 49
        Me.GroupBox1.TabStop = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "JALDANIX_System.chm"
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'ChgPass
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(368, 223)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtRetype)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNewPassword)
        Me.Controls.Add(Me.btnLogin)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtUserId)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.CNetHelpProvider.SetHelpKeyword(Me, "GenInv_Form_ChgPass.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "ChgPass"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change Password"
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
