<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Envelope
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Envelope))
        Me.btnExit = New System.Windows.Forms.Button()
        Me.PBox = New System.Windows.Forms.PictureBox()
        Me.gbLine = New System.Windows.Forms.GroupBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.ChkRetAddr = New System.Windows.Forms.CheckBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ChkUs = New System.Windows.Forms.CheckBox()
        Me.ChkB5 = New System.Windows.Forms.CheckBox()
        Me.ChkCom10 = New System.Windows.Forms.CheckBox()
        Me.Pdoc = New C1.C1Preview.C1PrintDocument()
        Me.C1RepEnv = New C1.C1Report.C1Report()
        Me.PrDialog = New System.Windows.Forms.PrintDialog()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.ChkxMas = New System.Windows.Forms.CheckBox()
        CType(Me.PBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1RepEnv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnExit
        '
        Me.btnExit.AccessibleDescription = ""
        Me.btnExit.AccessibleName = ""
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnExit, "GenInv_Form_Envelope.htm#Envelope_btnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExit.Location = New System.Drawing.Point(297, 202)
        Me.btnExit.Name = "btnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(85, 27)
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'PBox
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.PBox, "GenInv_Form_Envelope.htm#Envelope_PBox")
        Me.CNetHelpProvider.SetHelpNavigator(Me.PBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.PBox.Location = New System.Drawing.Point(34, 76)
        Me.PBox.Name = "PBox"
        Me.CNetHelpProvider.SetShowHelp(Me.PBox, True)
        Me.PBox.Size = New System.Drawing.Size(40, 32)
        Me.PBox.TabIndex = 229
        Me.PBox.TabStop = False
        Me.PBox.Visible = False
        '
        'gbLine
        '
        Me.gbLine.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbLine, "GenInv_Form_Envelope.htm#Envelope_gbLine")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbLine, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbLine.Location = New System.Drawing.Point(0, 194)
        Me.gbLine.Name = "gbLine"
        Me.CNetHelpProvider.SetShowHelp(Me.gbLine, True)
        Me.gbLine.Size = New System.Drawing.Size(526, 2)
        Me.gbLine.TabIndex = 231
        Me.gbLine.TabStop = False
        '
        'btnPrint
        '
        Me.btnPrint.AccessibleDescription = ""
        Me.btnPrint.AccessibleName = ""
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnPrint, "GenInv_Form_Envelope.htm#Envelope_btnPrint")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnPrint, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPrint.Location = New System.Drawing.Point(122, 202)
        Me.btnPrint.Name = "btnPrint"
        Me.CNetHelpProvider.SetShowHelp(Me.btnPrint, True)
        Me.btnPrint.Size = New System.Drawing.Size(85, 27)
        Me.btnPrint.TabIndex = 5
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'ChkRetAddr
        '
        Me.ChkRetAddr.BackColor = System.Drawing.SystemColors.Control
        Me.ChkRetAddr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkRetAddr.ForeColor = System.Drawing.Color.Blue
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkRetAddr, "GenInv_Form_Envelope.htm#Envelope_ChkRetAddr")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkRetAddr, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkRetAddr.Location = New System.Drawing.Point(152, 24)
        Me.ChkRetAddr.Name = "ChkRetAddr"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkRetAddr, True)
        Me.ChkRetAddr.Size = New System.Drawing.Size(216, 20)
        Me.ChkRetAddr.TabIndex = 0
        Me.ChkRetAddr.Text = "Print Return Address"
        Me.ChkRetAddr.UseVisualStyleBackColor = False
        '
        'ChkUs
        '
        Me.ChkUs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkUs, "GenInv_Form_Envelope.htm#Envelope_ChkUs")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkUs, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkUs.Location = New System.Drawing.Point(152, 120)
        Me.ChkUs.Name = "ChkUs"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkUs, True)
        Me.ChkUs.Size = New System.Drawing.Size(272, 20)
        Me.ChkUs.TabIndex = 3
        Me.ChkUs.Text = "US Letter Envelope (8.5 in x 11 in)"
        '
        'ChkB5
        '
        Me.ChkB5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkB5, "GenInv_Form_Envelope.htm#Envelope_ChkB5")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkB5, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkB5.Location = New System.Drawing.Point(152, 88)
        Me.ChkB5.Name = "ChkB5"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkB5, True)
        Me.ChkB5.Size = New System.Drawing.Size(272, 20)
        Me.ChkB5.TabIndex = 2
        Me.ChkB5.Text = "B5 Envelope (7.5 in x 10.5 in)"
        '
        'ChkCom10
        '
        Me.ChkCom10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkCom10, "GenInv_Form_Envelope.htm#Envelope_ChkCom10")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkCom10, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkCom10.Location = New System.Drawing.Point(152, 56)
        Me.ChkCom10.Name = "ChkCom10"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkCom10, True)
        Me.ChkCom10.Size = New System.Drawing.Size(272, 20)
        Me.ChkCom10.TabIndex = 1
        Me.ChkCom10.Text = "Size 10 Envelope (4.125 in x 9.5 in)"
        '
        'Pdoc
        '
        Me.Pdoc.DocumentInfo.Creator = "C1Reports Engine version 2.6.20101.54005"
        '
        'C1RepEnv
        '
        Me.C1RepEnv.ReportDefinition = resources.GetString("C1RepEnv.ReportDefinition")
        Me.C1RepEnv.ReportName = "C1Report1"
        '
        'PrDialog
        '
        Me.PrDialog.UseEXDialog = True
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "JALDANIX_System.chm"
        '
        'ChkxMas
        '
        Me.ChkxMas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkxMas.Location = New System.Drawing.Point(152, 157)
        Me.ChkxMas.Name = "ChkxMas"
        Me.ChkxMas.Size = New System.Drawing.Size(272, 20)
        Me.ChkxMas.TabIndex = 4
        Me.ChkxMas.Text = "XMas - Custom (5.5 in x 8 in)"
        '
        'Envelope
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 15)
        Me.ClientSize = New System.Drawing.Size(520, 240)
        Me.ControlBox = False
        Me.Controls.Add(Me.ChkxMas)
        Me.Controls.Add(Me.ChkUs)
        Me.Controls.Add(Me.ChkB5)
        Me.Controls.Add(Me.ChkCom10)
        Me.Controls.Add(Me.ChkRetAddr)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.gbLine)
        Me.Controls.Add(Me.PBox)
        Me.Controls.Add(Me.btnExit)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "GenInv_Form_Envelope.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Envelope"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Customer Address on Envelope"
        CType(Me.PBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1RepEnv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Pdoc As C1.C1Preview.C1PrintDocument
    Friend WithEvents C1RepEnv As C1.C1Report.C1Report
    Friend WithEvents PrDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents btnExit As Button
    Friend WithEvents PBox As PictureBox
    Friend WithEvents gbLine As GroupBox
    Friend WithEvents btnPrint As Button
    Friend WithEvents ChkRetAddr As CheckBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ChkUs As CheckBox
    Friend WithEvents ChkB5 As CheckBox
    Friend WithEvents ChkCom10 As CheckBox
    Friend WithEvents ChkxMas As CheckBox
End Class
