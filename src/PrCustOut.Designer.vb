<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrCustOut
  Inherits System.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing AndAlso components IsNot Nothing Then
      components.Dispose()
    End If
    MyBase.Dispose(disposing)
  End Sub
  Friend WithEvents ChkBadDebt As System.Windows.Forms.CheckBox
  Friend WithEvents btnPrint As System.Windows.Forms.Button
  Friend WithEvents lblMsg As System.Windows.Forms.Label
  Friend WithEvents btnPreview As System.Windows.Forms.Button
  Friend WithEvents btnExit As System.Windows.Forms.Button
  Friend WithEvents gbLine As System.Windows.Forms.GroupBox
  Friend WithEvents ChkCustId As System.Windows.Forms.CheckBox
  Friend WithEvents ChkName As System.Windows.Forms.CheckBox
  Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
  Friend WithEvents Pdoc As C1.C1Preview.C1PrintDocument
  Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
  Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrCustOut))
    Me.ChkBadDebt = New System.Windows.Forms.CheckBox()
    Me.btnPrint = New System.Windows.Forms.Button()
    Me.lblMsg = New System.Windows.Forms.Label()
    Me.btnPreview = New System.Windows.Forms.Button()
    Me.btnExit = New System.Windows.Forms.Button()
    Me.gbLine = New System.Windows.Forms.GroupBox()
    Me.ChkCustId = New System.Windows.Forms.CheckBox()
    Me.ChkName = New System.Windows.Forms.CheckBox()
    Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
    Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
    Me.Pdoc = New C1.C1Preview.C1PrintDocument()
    Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
    CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'ChkBadDebt
    '
    Me.ChkBadDebt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
    Me.CNetHelpProvider.SetHelpKeyword(Me.ChkBadDebt, "GenInv_Form_PrCustOut.htm#PrCustOut_ChkBadDebt")
    Me.CNetHelpProvider.SetHelpNavigator(Me.ChkBadDebt, System.Windows.Forms.HelpNavigator.Topic)
    Me.ChkBadDebt.Location = New System.Drawing.Point(157, 96)
    Me.ChkBadDebt.Name = "ChkBadDebt"
    Me.CNetHelpProvider.SetShowHelp(Me.ChkBadDebt, True)
    Me.ChkBadDebt.Size = New System.Drawing.Size(281, 19)
    Me.ChkBadDebt.TabIndex = 2
    Me.ChkBadDebt.Text = "Include Invoices Marked as Bad Debt"
    '
    'btnPrint
    '
    Me.btnPrint.AccessibleDescription = ""
    Me.btnPrint.AccessibleName = ""
    Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonHighlight
    Me.CNetHelpProvider.SetHelpKeyword(Me.btnPrint, "GenInv_Form_PrCustOut.htm#PrCustOut_btnPrint")
    Me.CNetHelpProvider.SetHelpNavigator(Me.btnPrint, System.Windows.Forms.HelpNavigator.Topic)
    Me.btnPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.btnPrint.Location = New System.Drawing.Point(274, 128)
    Me.btnPrint.Name = "btnPrint"
    Me.CNetHelpProvider.SetShowHelp(Me.btnPrint, True)
    Me.btnPrint.Size = New System.Drawing.Size(85, 27)
    Me.btnPrint.TabIndex = 4
    Me.btnPrint.Text = "&Print"
    Me.btnPrint.UseVisualStyleBackColor = False
    '
    'lblMsg
    '
    Me.lblMsg.BackColor = System.Drawing.Color.SkyBlue
    Me.lblMsg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblMsg.ForeColor = System.Drawing.Color.Red
    Me.CNetHelpProvider.SetHelpKeyword(Me.lblMsg, "GenInv_Form_PrCustOut.htm#PrCustOut_lblMsg")
    Me.CNetHelpProvider.SetHelpNavigator(Me.lblMsg, System.Windows.Forms.HelpNavigator.Topic)
    Me.lblMsg.Location = New System.Drawing.Point(447, 29)
    Me.lblMsg.Name = "lblMsg"
    Me.CNetHelpProvider.SetShowHelp(Me.lblMsg, True)
    Me.lblMsg.Size = New System.Drawing.Size(215, 70)
    Me.lblMsg.TabIndex = 219
    Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.lblMsg.Visible = False
    '
    'btnPreview
    '
    Me.btnPreview.AccessibleDescription = ""
    Me.btnPreview.AccessibleName = ""
    Me.btnPreview.BackColor = System.Drawing.SystemColors.ButtonHighlight
    Me.CNetHelpProvider.SetHelpKeyword(Me.btnPreview, "GenInv_Form_PrCustOut.htm#PrCustOut_btnPreview")
    Me.CNetHelpProvider.SetHelpNavigator(Me.btnPreview, System.Windows.Forms.HelpNavigator.Topic)
    Me.btnPreview.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.btnPreview.Location = New System.Drawing.Point(84, 128)
    Me.btnPreview.Name = "btnPreview"
    Me.CNetHelpProvider.SetShowHelp(Me.btnPreview, True)
    Me.btnPreview.Size = New System.Drawing.Size(85, 27)
    Me.btnPreview.TabIndex = 3
    Me.btnPreview.Text = "P&review"
    Me.btnPreview.UseVisualStyleBackColor = False
    '
    'btnExit
    '
    Me.btnExit.AccessibleDescription = ""
    Me.btnExit.AccessibleName = ""
    Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
    Me.CNetHelpProvider.SetHelpKeyword(Me.btnExit, "GenInv_Form_PrCustOut.htm#PrCustOut_btnExit")
    Me.CNetHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
    Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.btnExit.Location = New System.Drawing.Point(447, 128)
    Me.btnExit.Name = "btnExit"
    Me.CNetHelpProvider.SetShowHelp(Me.btnExit, True)
    Me.btnExit.Size = New System.Drawing.Size(85, 27)
    Me.btnExit.TabIndex = 5
    Me.btnExit.Text = "E&xit"
    Me.btnExit.UseVisualStyleBackColor = False
    '
    'gbLine
    '
    Me.gbLine.BackColor = System.Drawing.Color.Gray
    Me.CNetHelpProvider.SetHelpKeyword(Me.gbLine, "GenInv_Form_PrCustOut.htm#PrCustOut_gbLine")
    Me.CNetHelpProvider.SetHelpNavigator(Me.gbLine, System.Windows.Forms.HelpNavigator.Topic)
    Me.gbLine.Location = New System.Drawing.Point(0, 120)
    Me.gbLine.Name = "gbLine"
    Me.CNetHelpProvider.SetShowHelp(Me.gbLine, True)
    Me.gbLine.Size = New System.Drawing.Size(678, 2)
    Me.gbLine.TabIndex = 215
    Me.gbLine.TabStop = False
    '
    'ChkCustId
    '
    Me.ChkCustId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
    Me.CNetHelpProvider.SetHelpKeyword(Me.ChkCustId, "GenInv_Form_PrCustOut.htm#PrCustOut_ChkCustId")
    Me.CNetHelpProvider.SetHelpNavigator(Me.ChkCustId, System.Windows.Forms.HelpNavigator.Topic)
    Me.ChkCustId.Location = New System.Drawing.Point(157, 29)
    Me.ChkCustId.Name = "ChkCustId"
    Me.CNetHelpProvider.SetShowHelp(Me.ChkCustId, True)
    Me.ChkCustId.Size = New System.Drawing.Size(256, 19)
    Me.ChkCustId.TabIndex = 0
    Me.ChkCustId.Text = "Sort by Customer Code"
    '
    'ChkName
    '
    Me.ChkName.Checked = True
    Me.ChkName.CheckState = System.Windows.Forms.CheckState.Checked
    Me.ChkName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
    Me.CNetHelpProvider.SetHelpKeyword(Me.ChkName, "GenInv_Form_PrCustOut.htm#PrCustOut_ChkName")
    Me.CNetHelpProvider.SetHelpNavigator(Me.ChkName, System.Windows.Forms.HelpNavigator.Topic)
    Me.ChkName.Location = New System.Drawing.Point(157, 53)
    Me.ChkName.Name = "ChkName"
    Me.CNetHelpProvider.SetShowHelp(Me.ChkName, True)
    Me.ChkName.Size = New System.Drawing.Size(256, 19)
    Me.ChkName.TabIndex = 1
    Me.ChkName.Text = "Sort by Customer Name"
    '
    'Pdoc
    '
    Me.Pdoc.DocumentInfo.Creator = "C1Reports Engine version 2.6.20101.54108"
    '
    'CNetHelpProvider
    '
    Me.CNetHelpProvider.HelpNamespace = "JALDANIX_System.chm"
    '
    'C1SLight
    '
    Me.C1SLight.SetAutoResize(Me, True)
    '
    'PrCustOut
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 13)
    Me.ClientSize = New System.Drawing.Size(674, 164)
    Me.Controls.Add(Me.ChkName)
    Me.Controls.Add(Me.ChkCustId)
    Me.Controls.Add(Me.ChkBadDebt)
    Me.Controls.Add(Me.btnPrint)
    Me.Controls.Add(Me.lblMsg)
    Me.Controls.Add(Me.btnPreview)
    Me.Controls.Add(Me.btnExit)
    Me.Controls.Add(Me.gbLine)
    Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.CNetHelpProvider.SetHelpKeyword(Me, "GenInv_Form_PrCustOut.htm")
    Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.KeyPreview = True
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "PrCustOut"
    Me.CNetHelpProvider.SetShowHelp(Me, True)
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Print Customers with Outstanding Balance"
    CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

End Class
