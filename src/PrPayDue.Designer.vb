<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrPayDue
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

    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents C1DFromDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents txtVendor As System.Windows.Forms.TextBox
    Friend WithEvents lblCode As System.Windows.Forms.Label
    Friend WithEvents lblVendName As System.Windows.Forms.Label
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents C1DToDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents Pdoc As C1.C1Preview.C1PrintDocument
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents gbLine As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrPayDue))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.C1DFromDate = New C1.Win.C1Input.C1DateEdit()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.txtVendor = New System.Windows.Forms.TextBox()
        Me.lblCode = New System.Windows.Forms.Label()
        Me.lblVendName = New System.Windows.Forms.Label()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.C1DToDate = New C1.Win.C1Input.C1DateEdit()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.gbLine = New System.Windows.Forms.GroupBox()
        Me.Pdoc = New C1.C1Preview.C1PrintDocument()
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1DFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DToDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFrom
        '
        Me.lblFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblFrom, "GenInv_Form_PrPayDue.htm#PrPayDue_lblFrom")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblFrom, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFrom.Location = New System.Drawing.Point(28, 17)
        Me.lblFrom.Name = "lblFrom"
        Me.CNetHelpProvider.SetShowHelp(Me.lblFrom, True)
        Me.lblFrom.Size = New System.Drawing.Size(192, 18)
        Me.lblFrom.TabIndex = 234
        Me.lblFrom.Text = "From Payables Due Date:"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DFromDate
        '
        Me.C1DFromDate.AllowSpinLoop = False
        '
        'C1DFromDate.Calendar
        '
        Me.C1DFromDate.Calendar.DayNameLength = 1
        Me.C1DFromDate.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DFromDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DFromDate.EmptyAsNull = True
        Me.C1DFromDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DFromDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DFromDate, "GenInv_Form_PrPayDue.htm#PrPayDue_C1DFromDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DFromDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DFromDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DFromDate.Location = New System.Drawing.Point(224, 17)
        Me.C1DFromDate.Name = "C1DFromDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DFromDate, True)
        Me.C1DFromDate.Size = New System.Drawing.Size(136, 19)
        Me.C1DFromDate.TabIndex = 0
        Me.C1DFromDate.Tag = Nothing
        '
        'btnPrint
        '
        Me.btnPrint.AccessibleDescription = ""
        Me.btnPrint.AccessibleName = ""
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPrint.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnPrint, "GenInv_Form_PrPayDue.htm#PrPayDue_btnPrint")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnPrint, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPrint.Location = New System.Drawing.Point(397, 113)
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
        Me.lblMsg.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblMsg, "GenInv_Form_PrPayDue.htm#PrPayDue_lblMsg")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblMsg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMsg.Location = New System.Drawing.Point(424, 17)
        Me.lblMsg.Name = "lblMsg"
        Me.CNetHelpProvider.SetShowHelp(Me.lblMsg, True)
        Me.lblMsg.Size = New System.Drawing.Size(280, 32)
        Me.lblMsg.TabIndex = 233
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMsg.Visible = False
        '
        'txtVendor
        '
        Me.txtVendor.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtVendor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVendor.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtVendor, "GenInv_Form_PrPayDue.htm#PrPayDue_txtVendor")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtVendor, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtVendor.Location = New System.Drawing.Point(224, 73)
        Me.txtVendor.MaxLength = 20
        Me.txtVendor.Name = "txtVendor"
        Me.CNetHelpProvider.SetShowHelp(Me.txtVendor, True)
        Me.txtVendor.Size = New System.Drawing.Size(224, 21)
        Me.txtVendor.TabIndex = 2
        Me.txtVendor.Tag = ""
        '
        'lblCode
        '
        Me.lblCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblCode, "GenInv_Form_PrPayDue.htm#PrPayDue_lblCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCode.Location = New System.Drawing.Point(28, 73)
        Me.lblCode.Name = "lblCode"
        Me.CNetHelpProvider.SetShowHelp(Me.lblCode, True)
        Me.lblCode.Size = New System.Drawing.Size(192, 18)
        Me.lblCode.TabIndex = 232
        Me.lblCode.Text = "Vendor Code:"
        Me.lblCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVendName
        '
        Me.lblVendName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVendName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblVendName, "GenInv_Form_PrPayDue.htm#PrPayDue_lblVendName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblVendName, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblVendName.Location = New System.Drawing.Point(456, 73)
        Me.lblVendName.Name = "lblVendName"
        Me.CNetHelpProvider.SetShowHelp(Me.lblVendName, True)
        Me.lblVendName.Size = New System.Drawing.Size(416, 20)
        Me.lblVendName.TabIndex = 231
        Me.lblVendName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVendName.UseMnemonic = False
        '
        'lblTo
        '
        Me.lblTo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblTo, "GenInv_Form_PrPayDue.htm#PrPayDue_lblTo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblTo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblTo.Location = New System.Drawing.Point(28, 41)
        Me.lblTo.Name = "lblTo"
        Me.CNetHelpProvider.SetShowHelp(Me.lblTo, True)
        Me.lblTo.Size = New System.Drawing.Size(192, 18)
        Me.lblTo.TabIndex = 230
        Me.lblTo.Text = "To Payables Due Date:"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DToDate
        '
        Me.C1DToDate.AllowSpinLoop = False
        '
        'C1DToDate.Calendar
        '
        Me.C1DToDate.Calendar.DayNameLength = 1
        Me.C1DToDate.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DToDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DToDate.EmptyAsNull = True
        Me.C1DToDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DToDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DToDate, "GenInv_Form_PrPayDue.htm#PrPayDue_C1DToDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DToDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DToDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DToDate.Location = New System.Drawing.Point(224, 41)
        Me.C1DToDate.Name = "C1DToDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DToDate, True)
        Me.C1DToDate.Size = New System.Drawing.Size(136, 19)
        Me.C1DToDate.TabIndex = 1
        Me.C1DToDate.Tag = Nothing
        '
        'btnPreview
        '
        Me.btnPreview.AccessibleDescription = ""
        Me.btnPreview.AccessibleName = ""
        Me.btnPreview.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPreview.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnPreview, "GenInv_Form_PrPayDue.htm#PrPayDue_btnPreview")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnPreview, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPreview.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPreview.Location = New System.Drawing.Point(188, 113)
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
        Me.btnExit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnExit, "GenInv_Form_PrPayDue.htm#PrPayDue_btnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExit.Location = New System.Drawing.Point(605, 113)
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
        Me.gbLine.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbLine, "GenInv_Form_PrPayDue.htm#PrPayDue_gbLine")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbLine, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbLine.Location = New System.Drawing.Point(0, 105)
        Me.gbLine.Name = "gbLine"
        Me.CNetHelpProvider.SetShowHelp(Me.gbLine, True)
        Me.gbLine.Size = New System.Drawing.Size(890, 2)
        Me.gbLine.TabIndex = 229
        Me.gbLine.TabStop = False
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
        'PrPayDue
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 13)
        Me.ClientSize = New System.Drawing.Size(888, 152)
        Me.Controls.Add(Me.lblFrom)
        Me.Controls.Add(Me.C1DFromDate)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.txtVendor)
        Me.Controls.Add(Me.lblCode)
        Me.Controls.Add(Me.lblVendName)
        Me.Controls.Add(Me.lblTo)
        Me.Controls.Add(Me.C1DToDate)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.gbLine)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.CNetHelpProvider.SetHelpKeyword(Me, "GenInv_Form_PrPayDue.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PrPayDue"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Outstanding Payables List by Due Date"
        CType(Me.C1DFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DToDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
