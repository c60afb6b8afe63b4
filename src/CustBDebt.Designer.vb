<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustBDebt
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

    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1DAsOfBD As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents ChkBadDebt As System.Windows.Forms.CheckBox
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents ChkRemove As System.Windows.Forms.CheckBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CustBDebt))
        Me.ChkRemove = New System.Windows.Forms.CheckBox()
        Me.ChkBadDebt = New System.Windows.Forms.CheckBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.C1DAsOfBD = New C1.Win.C1Input.C1DateEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1DAsOfBD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChkRemove
        '
        Me.ChkRemove.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkRemove, "GenInv_Form_CustBDebt.htm#CustBDebt_ChkRemove")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkRemove, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkRemove.Location = New System.Drawing.Point(208, 74)
        Me.ChkRemove.Name = "ChkRemove"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkRemove, True)
        Me.ChkRemove.Size = New System.Drawing.Size(224, 21)
        Me.ChkRemove.TabIndex = 1
        Me.ChkRemove.Text = "Remove Invoices as Bad Debt"
        '
        'ChkBadDebt
        '
        Me.ChkBadDebt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkBadDebt, "GenInv_Form_CustBDebt.htm#CustBDebt_ChkBadDebt")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkBadDebt, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkBadDebt.Location = New System.Drawing.Point(208, 43)
        Me.ChkBadDebt.Name = "ChkBadDebt"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkBadDebt, True)
        Me.ChkBadDebt.Size = New System.Drawing.Size(224, 21)
        Me.ChkBadDebt.TabIndex = 0
        Me.ChkBadDebt.Text = "Mark Invoices as Bad Debt"
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.SkyBlue
        Me.lblName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblName, "GenInv_Form_CustBDebt.htm#CustBDebt_lblName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblName, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblName.Location = New System.Drawing.Point(12, 9)
        Me.lblName.Name = "lblName"
        Me.CNetHelpProvider.SetShowHelp(Me.lblName, True)
        Me.lblName.Size = New System.Drawing.Size(504, 24)
        Me.lblName.TabIndex = 171
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C1DAsOfBD
        '
        Me.C1DAsOfBD.AllowSpinLoop = False
        Me.C1DAsOfBD.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.C1DAsOfBD.Calendar.DayNameLength = 1
        Me.C1DAsOfBD.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DAsOfBD.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DAsOfBD.EmptyAsNull = True
        Me.C1DAsOfBD.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.C1DAsOfBD.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DAsOfBD, "GenInv_Form_CustBDebt.htm#CustBDebt_C1DAsOfBD")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DAsOfBD, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DAsOfBD.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1DAsOfBD.Location = New System.Drawing.Point(208, 117)
        Me.C1DAsOfBD.Name = "C1DAsOfBD"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DAsOfBD, True)
        Me.C1DAsOfBD.Size = New System.Drawing.Size(141, 19)
        Me.C1DAsOfBD.TabIndex = 2
        Me.C1DAsOfBD.Tag = "ASOFBD"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "GenInv_Form_CustBDebt.htm#CustBDebt_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(89, 117)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(118, 18)
        Me.Label3.TabIndex = 170
        Me.Label3.Text = "Bad Debt Date:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnSave, "GenInv_Form_CustBDebt.htm#CustBDebt_btnSave")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(128, 165)
        Me.btnSave.Name = "btnSave"
        Me.CNetHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(120, 27)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "&Mark Bad Debt"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnCancel, "GenInv_Form_CustBDebt.htm#CustBDebt_btnCancel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(312, 165)
        Me.btnCancel.Name = "btnCancel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(120, 27)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "E&xit"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "GenInv_Form_CustBDebt.htm#CustBDebt_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 155)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(538, 2)
        Me.GroupBox1.TabIndex = 135
        Me.GroupBox1.TabStop = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "JALDANIX_System.chm"
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'CustBDebt
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(536, 205)
        Me.Controls.Add(Me.ChkRemove)
        Me.Controls.Add(Me.ChkBadDebt)
        Me.Controls.Add(Me.C1DAsOfBD)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnSave)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "GenInv_Form_CustBDebt.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CustBDebt"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add/Remove Customer Invoices as Bad Debt"
        CType(Me.C1DAsOfBD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
