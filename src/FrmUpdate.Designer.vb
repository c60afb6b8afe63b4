<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUpdate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmUpdate))
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.btnUpGrade = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.LightBlue
        Me.lblMsg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblMsg, "GenInv_Form_FrmUpdate.htm#FrmUpdate_lblMsg")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblMsg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMsg.Location = New System.Drawing.Point(105, 24)
        Me.lblMsg.Name = "lblMsg"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblMsg, True)
        Me.lblMsg.Size = New System.Drawing.Size(403, 30)
        Me.lblMsg.TabIndex = 0
        Me.lblMsg.Text = "Number of Records Updated:"
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.gbHorvRule, "GenInv_Form_FrmUpdate.htm#FrmUpdate_gbHorvRule")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 66)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.SyraLioHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(630, 2)
        Me.gbHorvRule.TabIndex = 185
        Me.gbHorvRule.TabStop = False
        '
        'btnUpGrade
        '
        Me.btnUpGrade.AccessibleDescription = ""
        Me.btnUpGrade.AccessibleName = ""
        Me.btnUpGrade.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnUpGrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnUpGrade, "GenInv_Form_FrmUpdate.htm#FrmUpdate_btnUpGrade")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnUpGrade, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnUpGrade.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnUpGrade.Location = New System.Drawing.Point(173, 75)
        Me.btnUpGrade.Name = "btnUpGrade"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnUpGrade, True)
        Me.btnUpGrade.Size = New System.Drawing.Size(85, 27)
        Me.btnUpGrade.TabIndex = 0
        Me.btnUpGrade.Text = "&Upgrade"
        Me.btnUpGrade.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.BtnExit, "GenInv_Form_FrmUpdate.htm#FrmUpdate_BtnExit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(381, 75)
        Me.BtnExit.Name = "BtnExit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(85, 27)
        Me.BtnExit.TabIndex = 1
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "GenInv.chm"
        '
        'C1SLight
        '
        '
        'FrmUpdate
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(628, 117)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.btnUpGrade)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.lblMsg)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "GenInv_Form_FrmUpdate.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmUpdate"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Upgrade data files"
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents btnUpGrade As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider
End Class
