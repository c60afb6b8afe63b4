Partial Class SelVdb
  Inherits System.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing AndAlso components IsNot Nothing Then
      components.Dispose()
    End If
    MyBase.Dispose(disposing)
  End Sub
  Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
  Friend WithEvents lblMsg As System.Windows.Forms.Label

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SelVdb))
    Me.ChkExisting = New System.Windows.Forms.CheckBox()
    Me.ChkNew = New System.Windows.Forms.CheckBox()
    Me.btnNext = New System.Windows.Forms.Button()
    Me.btnExit = New System.Windows.Forms.Button()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
    Me.ChkCurr = New System.Windows.Forms.CheckBox()
    Me.lblPath = New System.Windows.Forms.Label()
    Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
    Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
    Me.ChkSample = New System.Windows.Forms.CheckBox()
    Me.lblMsg = New System.Windows.Forms.Label()
    CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'ChkExisting
    '
    Me.ChkExisting.BackColor = System.Drawing.Color.Transparent
    Me.ChkExisting.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ChkExisting.ForeColor = System.Drawing.Color.White
    Me.CNetHelpProvider.SetHelpKeyword(Me.ChkExisting, "GenInv_Form_SelVdb.htm#SelVdb_ChkExisting")
    Me.CNetHelpProvider.SetHelpNavigator(Me.ChkExisting, System.Windows.Forms.HelpNavigator.Topic)
    Me.ChkExisting.Location = New System.Drawing.Point(150, 104)
    Me.ChkExisting.Name = "ChkExisting"
    Me.CNetHelpProvider.SetShowHelp(Me.ChkExisting, True)
    Me.ChkExisting.Size = New System.Drawing.Size(347, 20)
    Me.ChkExisting.TabIndex = 1
    Me.ChkExisting.Text = "Select an Existing Company Data File"
    Me.ChkExisting.UseVisualStyleBackColor = False
    '
    'ChkNew
    '
    Me.ChkNew.BackColor = System.Drawing.Color.Transparent
    Me.ChkNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ChkNew.ForeColor = System.Drawing.Color.White
    Me.CNetHelpProvider.SetHelpKeyword(Me.ChkNew, "GenInv_Form_SelVdb.htm#SelVdb_ChkNew")
    Me.CNetHelpProvider.SetHelpNavigator(Me.ChkNew, System.Windows.Forms.HelpNavigator.Topic)
    Me.ChkNew.Location = New System.Drawing.Point(150, 150)
    Me.ChkNew.Name = "ChkNew"
    Me.CNetHelpProvider.SetShowHelp(Me.ChkNew, True)
    Me.ChkNew.Size = New System.Drawing.Size(360, 20)
    Me.ChkNew.TabIndex = 2
    Me.ChkNew.Text = "Create a New Company Data File"
    Me.ChkNew.UseVisualStyleBackColor = False
    '
    'btnNext
    '
    Me.btnNext.AccessibleDescription = ""
    Me.btnNext.AccessibleName = ""
    Me.btnNext.BackColor = System.Drawing.SystemColors.ButtonHighlight
    Me.CNetHelpProvider.SetHelpKeyword(Me.btnNext, "GenInv_Form_SelVdb.htm#SelVdb_btnNext")
    Me.CNetHelpProvider.SetHelpNavigator(Me.btnNext, System.Windows.Forms.HelpNavigator.Topic)
    Me.btnNext.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.btnNext.Location = New System.Drawing.Point(547, 104)
    Me.btnNext.Name = "btnNext"
    Me.CNetHelpProvider.SetShowHelp(Me.btnNext, True)
    Me.btnNext.Size = New System.Drawing.Size(90, 27)
    Me.btnNext.TabIndex = 3
    Me.btnNext.Text = "&OK"
    Me.btnNext.UseVisualStyleBackColor = False
    '
    'btnExit
    '
    Me.btnExit.AccessibleDescription = ""
    Me.btnExit.AccessibleName = ""
    Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
    Me.CNetHelpProvider.SetHelpKeyword(Me.btnExit, "GenInv_Form_SelVdb.htm#SelVdb_btnExit")
    Me.CNetHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
    Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.btnExit.Location = New System.Drawing.Point(547, 150)
    Me.btnExit.Name = "btnExit"
    Me.CNetHelpProvider.SetShowHelp(Me.btnExit, True)
    Me.btnExit.Size = New System.Drawing.Size(90, 27)
    Me.btnExit.TabIndex = 4
    Me.btnExit.Text = "E&xit"
    Me.btnExit.UseVisualStyleBackColor = False
    '
    'GroupBox1
    '
    Me.GroupBox1.BackColor = System.Drawing.Color.Gray
    Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "GenInv_Form_SelVdb.htm#SelVdb_GroupBox1")
    Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
    Me.GroupBox1.Location = New System.Drawing.Point(0, 224)
    Me.GroupBox1.Name = "GroupBox1"
    Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
    Me.GroupBox1.Size = New System.Drawing.Size(686, 3)
    Me.GroupBox1.TabIndex = 139
    Me.GroupBox1.TabStop = False
    '
    'ChkCurr
    '
    Me.ChkCurr.BackColor = System.Drawing.Color.Transparent
    Me.ChkCurr.Checked = True
    Me.ChkCurr.CheckState = System.Windows.Forms.CheckState.Checked
    Me.ChkCurr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ChkCurr.ForeColor = System.Drawing.Color.White
    Me.CNetHelpProvider.SetHelpKeyword(Me.ChkCurr, "GenInv_Form_SelVdb.htm#SelVdb_ChkCurr")
    Me.CNetHelpProvider.SetHelpNavigator(Me.ChkCurr, System.Windows.Forms.HelpNavigator.Topic)
    Me.ChkCurr.Location = New System.Drawing.Point(150, 40)
    Me.ChkCurr.Name = "ChkCurr"
    Me.CNetHelpProvider.SetShowHelp(Me.ChkCurr, True)
    Me.ChkCurr.Size = New System.Drawing.Size(382, 20)
    Me.ChkCurr.TabIndex = 0
    Me.ChkCurr.Text = "Open the Last Company Data File you worked on"
    Me.ChkCurr.UseVisualStyleBackColor = False
    '
    'lblPath
    '
    Me.lblPath.BackColor = System.Drawing.Color.Transparent
    Me.lblPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblPath.ForeColor = System.Drawing.Color.Yellow
    Me.CNetHelpProvider.SetHelpKeyword(Me.lblPath, "GenInv_Form_SelVdb.htm#SelVdb_lblPath")
    Me.CNetHelpProvider.SetHelpNavigator(Me.lblPath, System.Windows.Forms.HelpNavigator.Topic)
    Me.lblPath.Location = New System.Drawing.Point(158, 64)
    Me.lblPath.Name = "lblPath"
    Me.CNetHelpProvider.SetShowHelp(Me.lblPath, True)
    Me.lblPath.Size = New System.Drawing.Size(510, 24)
    Me.lblPath.TabIndex = 141
    Me.lblPath.Text = "Label1"
    Me.lblPath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'CNetHelpProvider
    '
    Me.CNetHelpProvider.HelpNamespace = "VSI_System.chm"
    '
    'ChkSample
    '
    Me.ChkSample.BackColor = System.Drawing.Color.Transparent
    Me.ChkSample.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ChkSample.ForeColor = System.Drawing.Color.White
    Me.CNetHelpProvider.SetHelpKeyword(Me.ChkSample, "GenInv_Form_SelVdb.htm#SelVdb_ChkNew")
    Me.CNetHelpProvider.SetHelpNavigator(Me.ChkSample, System.Windows.Forms.HelpNavigator.Topic)
    Me.ChkSample.Location = New System.Drawing.Point(150, 189)
    Me.ChkSample.Name = "ChkSample"
    Me.CNetHelpProvider.SetShowHelp(Me.ChkSample, True)
    Me.ChkSample.Size = New System.Drawing.Size(360, 20)
    Me.ChkSample.TabIndex = 143
    Me.ChkSample.Text = "Sample Data File"
    Me.ChkSample.UseVisualStyleBackColor = False
    '
    'lblMsg
    '
    Me.lblMsg.BackColor = System.Drawing.Color.White
    Me.lblMsg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lblMsg.Location = New System.Drawing.Point(1, 253)
    Me.lblMsg.Name = "lblMsg"
    Me.lblMsg.Size = New System.Drawing.Size(658, 46)
    Me.lblMsg.TabIndex = 142
    Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.lblMsg.UseMnemonic = False
    '
    'SelVdb
    '
    Me.C1SLight.SetAutoResize(Me, True)
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 13)
    Me.BackColor = System.Drawing.Color.Gainsboro
    Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
    Me.ClientSize = New System.Drawing.Size(680, 308)
    Me.Controls.Add(Me.ChkSample)
    Me.Controls.Add(Me.lblMsg)
    Me.Controls.Add(Me.lblPath)
    Me.Controls.Add(Me.ChkCurr)
    Me.Controls.Add(Me.btnNext)
    Me.Controls.Add(Me.btnExit)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.ChkNew)
    Me.Controls.Add(Me.ChkExisting)
    Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
    Me.CNetHelpProvider.SetHelpKeyword(Me, "GenInv_Form_SelVdb.htm")
    Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.KeyPreview = True
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "SelVdb"
    Me.CNetHelpProvider.SetShowHelp(Me, True)
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Select / Create Company Data File"
    Me.TransparencyKey = System.Drawing.Color.WhiteSmoke
    CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents ChkSample As System.Windows.Forms.CheckBox
  Friend WithEvents ChkExisting As System.Windows.Forms.CheckBox
  Friend WithEvents ChkNew As System.Windows.Forms.CheckBox
  Friend WithEvents btnNext As System.Windows.Forms.Button
  Friend WithEvents btnExit As System.Windows.Forms.Button
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
  Friend WithEvents lblPath As System.Windows.Forms.Label
  Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
  Friend WithEvents ChkCurr As System.Windows.Forms.CheckBox
End Class
