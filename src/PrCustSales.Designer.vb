<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrCustSales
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrCustSales))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.Pdoc = New C1.C1Preview.C1PrintDocument
        Me.btnPrint = New System.Windows.Forms.Button
        Me.txtCust_Code = New System.Windows.Forms.TextBox
        Me.lblCode = New System.Windows.Forms.Label
        Me.lblCustName = New System.Windows.Forms.Label
        Me.btnPreview = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.gbLine = New System.Windows.Forms.GroupBox
        Me.lblMsg = New System.Windows.Forms.Label
        Me.ChkBadDebt = New System.Windows.Forms.CheckBox
        Me.ChkPageBreak = New System.Windows.Forms.CheckBox
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pdoc
        '
        Me.Pdoc.DocumentInfo.Creator = "C1Reports Engine version 2.6.20101.54005"
        '
        'btnPrint
        '
        Me.btnPrint.AccessibleDescription = ""
        Me.btnPrint.AccessibleName = ""
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnPrint, "GenInv_Form_PrCustSales.htm#PrCustSales_btnPrint")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnPrint, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPrint.Location = New System.Drawing.Point(369, 115)
        Me.btnPrint.Name = "btnPrint"
        Me.CNetHelpProvider.SetShowHelp(Me.btnPrint, True)
        Me.btnPrint.Size = New System.Drawing.Size(85, 27)
        Me.btnPrint.TabIndex = 4
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'txtCust_Code
        '
        Me.txtCust_Code.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCust_Code.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCust_Code.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCust_Code, "GenInv_Form_PrCustSales.htm#PrCustSales_txtCust_Code")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCust_Code, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCust_Code.Location = New System.Drawing.Point(200, 74)
        Me.txtCust_Code.MaxLength = 20
        Me.txtCust_Code.Name = "txtCust_Code"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCust_Code, True)
        Me.txtCust_Code.Size = New System.Drawing.Size(224, 21)
        Me.txtCust_Code.TabIndex = 2
        Me.txtCust_Code.Tag = ""
        '
        'lblCode
        '
        Me.lblCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblCode, "GenInv_Form_PrCustSales.htm#PrCustSales_lblCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCode.Location = New System.Drawing.Point(77, 74)
        Me.lblCode.Name = "lblCode"
        Me.CNetHelpProvider.SetShowHelp(Me.lblCode, True)
        Me.lblCode.Size = New System.Drawing.Size(123, 18)
        Me.lblCode.TabIndex = 225
        Me.lblCode.Text = "Customer Code:"
        Me.lblCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCustName
        '
        Me.lblCustName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCustName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblCustName, "GenInv_Form_PrCustSales.htm#PrCustSales_lblCustName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblCustName, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCustName.Location = New System.Drawing.Point(432, 74)
        Me.lblCustName.Name = "lblCustName"
        Me.CNetHelpProvider.SetShowHelp(Me.lblCustName, True)
        Me.lblCustName.Size = New System.Drawing.Size(416, 20)
        Me.lblCustName.TabIndex = 224
        Me.lblCustName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCustName.UseMnemonic = False
        '
        'btnPreview
        '
        Me.btnPreview.AccessibleDescription = ""
        Me.btnPreview.AccessibleName = ""
        Me.btnPreview.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnPreview, "GenInv_Form_PrCustSales.htm#PrCustSales_btnPreview")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnPreview, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPreview.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPreview.Location = New System.Drawing.Point(169, 115)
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
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnExit, "GenInv_Form_PrCustSales.htm#PrCustSales_btnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExit.Location = New System.Drawing.Point(577, 115)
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
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbLine, "GenInv_Form_PrCustSales.htm#PrCustSales_gbLine")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbLine, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbLine.Location = New System.Drawing.Point(0, 107)
        Me.gbLine.Name = "gbLine"
        Me.CNetHelpProvider.SetShowHelp(Me.gbLine, True)
        Me.gbLine.Size = New System.Drawing.Size(862, 2)
        Me.gbLine.TabIndex = 223
        Me.gbLine.TabStop = False
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.SkyBlue
        Me.lblMsg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblMsg, "GenInv_Form_PrCustSales.htm#PrCustSales_lblMsg")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblMsg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMsg.Location = New System.Drawing.Point(547, 12)
        Me.lblMsg.Name = "lblMsg"
        Me.CNetHelpProvider.SetShowHelp(Me.lblMsg, True)
        Me.lblMsg.Size = New System.Drawing.Size(280, 22)
        Me.lblMsg.TabIndex = 228
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMsg.Visible = False
        '
        'ChkBadDebt
        '
        Me.ChkBadDebt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkBadDebt, "GenInv_Form_PrCustSales.htm#PrCustSales_ChkBadDebt")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkBadDebt, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkBadDebt.Location = New System.Drawing.Point(200, 12)
        Me.ChkBadDebt.Name = "ChkBadDebt"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkBadDebt, True)
        Me.ChkBadDebt.Size = New System.Drawing.Size(310, 24)
        Me.ChkBadDebt.TabIndex = 0
        Me.ChkBadDebt.Text = "Include Invoices Marked as Bad Debt"
        '
        'ChkPageBreak
        '
        Me.ChkPageBreak.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkPageBreak, "GenInv_Form_PrCustSales.htm#PrCustSales_ChkPageBreak")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkPageBreak, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkPageBreak.Location = New System.Drawing.Point(200, 44)
        Me.ChkPageBreak.Name = "ChkPageBreak"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkPageBreak, True)
        Me.ChkPageBreak.Size = New System.Drawing.Size(479, 24)
        Me.ChkPageBreak.TabIndex = 1
        Me.ChkPageBreak.Text = "Insert Blank Lines after each customer list"
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "JALDANIX_System.chm"
        '
        'PrCustSales
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(862, 150)
        Me.Controls.Add(Me.ChkPageBreak)
        Me.Controls.Add(Me.ChkBadDebt)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.txtCust_Code)
        Me.Controls.Add(Me.lblCode)
        Me.Controls.Add(Me.lblCustName)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.gbLine)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.CNetHelpProvider.SetHelpKeyword(Me, "GenInv_Form_PrCustSales.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PrCustSales"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Outstanding Invoices by Customer"
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents Pdoc As C1.C1Preview.C1PrintDocument
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents txtCust_Code As System.Windows.Forms.TextBox
    Friend WithEvents lblCode As System.Windows.Forms.Label
    Friend WithEvents lblCustName As System.Windows.Forms.Label
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents gbLine As System.Windows.Forms.GroupBox
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents ChkBadDebt As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPageBreak As System.Windows.Forms.CheckBox
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
End Class
