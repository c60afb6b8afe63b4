<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEmployee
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

    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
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
    Friend WithEvents DbGEmp As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEmployee))
        Me.txtSchName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.DbGEmp = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.btnDel = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.txtSchCode = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.gbHorvRule = New System.Windows.Forms.GroupBox
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider
        CType(Me.DbGEmp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtSchName
        '
        Me.txtSchName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSchName, "GenInv_Form_FrmEmployee.htm#FrmEmployee_txtSchName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSchName, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchName.Location = New System.Drawing.Point(600, 12)
        Me.txtSchName.MaxLength = 40
        Me.txtSchName.Name = "txtSchName"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSchName, True)
        Me.txtSchName.Size = New System.Drawing.Size(310, 21)
        Me.txtSchName.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "GenInv_Form_FrmEmployee.htm#FrmEmployee_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(439, 14)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(165, 18)
        Me.Label2.TabIndex = 80
        Me.Label2.Text = "Search by Last Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DbGEmp
        '
        Me.DbGEmp.AllowUpdate = False
        Me.DbGEmp.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGEmp.Caption = "Employee List"
        Me.DbGEmp.CaptionHeight = 17
        Me.DbGEmp.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGEmp.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.DbGEmp, "GenInv_Form_FrmEmployee.htm#FrmEmployee_DbGEmp")
        Me.CNetHelpProvider.SetHelpNavigator(Me.DbGEmp, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGEmp.Images.Add(CType(resources.GetObject("DbGEmp.Images"), System.Drawing.Image))
        Me.DbGEmp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGEmp.Location = New System.Drawing.Point(9, 58)
        Me.DbGEmp.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGEmp.Name = "DbGEmp"
        Me.DbGEmp.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGEmp.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGEmp.PreviewInfo.ZoomFactor = 75
        Me.DbGEmp.PrintInfo.PageSettings = CType(resources.GetObject("DbGEmp.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DbGEmp.PropBag = resources.GetString("DbGEmp.PropBag")
        Me.DbGEmp.RowHeight = 18
        Me.DbGEmp.RowSubDividerColor = System.Drawing.Color.White
        Me.CNetHelpProvider.SetShowHelp(Me.DbGEmp, True)
        Me.DbGEmp.Size = New System.Drawing.Size(940, 381)
        Me.DbGEmp.TabIndex = 2
        Me.DbGEmp.Text = "Employee List"
        Me.DbGEmp.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        '
        'btnBrowse
        '
        Me.btnBrowse.AccessibleDescription = ""
        Me.btnBrowse.AccessibleName = ""
        Me.btnBrowse.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnBrowse, "GenInv_Form_FrmEmployee.htm#FrmEmployee_btnBrowse")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnBrowse, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnBrowse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBrowse.Location = New System.Drawing.Point(829, 461)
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
        Me.CNetHelpProvider.SetHelpKeyword(Me.BtnExit, "GenInv_Form_FrmEmployee.htm#FrmEmployee_BtnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(647, 461)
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
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnDel, "GenInv_Form_FrmEmployee.htm#FrmEmployee_btnDel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnDel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnDel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDel.Location = New System.Drawing.Point(442, 461)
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
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnEdit, "GenInv_Form_FrmEmployee.htm#FrmEmployee_btnEdit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEdit.Location = New System.Drawing.Point(51, 461)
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
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnAdd, "GenInv_Form_FrmEmployee.htm#FrmEmployee_btnAdd")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnAdd, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(238, 461)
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
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSchCode, "GenInv_Form_FrmEmployee.htm#FrmEmployee_txtSchCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSchCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchCode.Location = New System.Drawing.Point(192, 12)
        Me.txtSchCode.MaxLength = 20
        Me.txtSchCode.Name = "txtSchCode"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSchCode, True)
        Me.txtSchCode.Size = New System.Drawing.Size(220, 21)
        Me.txtSchCode.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "GenInv_Form_FrmEmployee.htm#FrmEmployee_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(8, 14)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(187, 18)
        Me.Label1.TabIndex = 77
        Me.Label1.Text = "Search by Employee ID:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "GenInv_Form_FrmEmployee.htm#FrmEmployee_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 450)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(958, 2)
        Me.gbHorvRule.TabIndex = 76
        Me.gbHorvRule.TabStop = False
        '
        'C1SLight
        '
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "GenInv_Form_FrmEmployee.htm#FrmEmployee_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 50)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(958, 2)
        Me.GroupBox1.TabIndex = 81
        Me.GroupBox1.TabStop = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "JALDANIX_System.chm"
        '
        'FrmEmployee
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(952, 503)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtSchName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DbGEmp)
        Me.Controls.Add(Me.txtSchCode)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.btnDel)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "GenInv_Form_FrmEmployee.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FrmEmployee"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Employees (Staff)"
        CType(Me.DbGEmp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
