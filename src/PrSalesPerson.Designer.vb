<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PrSalesPerson
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrSalesPerson))
        Me.txtEmpCode = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblEmpName = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.C1DFromDate = New C1.Win.C1Input.C1DateEdit()
        Me.ChkBadDebt = New System.Windows.Forms.CheckBox()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.C1DToDate = New C1.Win.C1Input.C1DateEdit()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.gbLine = New System.Windows.Forms.GroupBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.Pdoc = New C1.C1Preview.C1PrintDocument()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1DFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DToDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtEmpCode
        '
        Me.txtEmpCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtEmpCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEmpCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtEmpCode, "GenInv_Form_PrSalesPerson.htm#PrSalesPerson_txtEmpCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtEmpCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEmpCode.Location = New System.Drawing.Point(226, 67)
        Me.txtEmpCode.MaxLength = 20
        Me.txtEmpCode.Name = "txtEmpCode"
        Me.CNetHelpProvider.SetShowHelp(Me.txtEmpCode, True)
        Me.txtEmpCode.Size = New System.Drawing.Size(224, 21)
        Me.txtEmpCode.TabIndex = 3
        Me.txtEmpCode.Tag = ""
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label9, "GenInv_Form_PrSalesPerson.htm#PrSalesPerson_Label9")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(25, 67)
        Me.Label9.Name = "Label9"
        Me.CNetHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(199, 18)
        Me.Label9.TabIndex = 224
        Me.Label9.Text = "Salesman / Employee ID:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEmpName
        '
        Me.lblEmpName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEmpName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblEmpName, "GenInv_Form_PrSalesPerson.htm#PrSalesPerson_lblEmpName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblEmpName, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblEmpName.Location = New System.Drawing.Point(458, 67)
        Me.lblEmpName.Name = "lblEmpName"
        Me.CNetHelpProvider.SetShowHelp(Me.lblEmpName, True)
        Me.lblEmpName.Size = New System.Drawing.Size(416, 20)
        Me.lblEmpName.TabIndex = 223
        Me.lblEmpName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEmpName.UseMnemonic = False
        '
        'lblFrom
        '
        Me.lblFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblFrom, "GenInv_Form_PrSalesPerson.htm#PrSalesPerson_lblFrom")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblFrom, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFrom.Location = New System.Drawing.Point(25, 13)
        Me.lblFrom.Name = "lblFrom"
        Me.CNetHelpProvider.SetShowHelp(Me.lblFrom, True)
        Me.lblFrom.Size = New System.Drawing.Size(199, 18)
        Me.lblFrom.TabIndex = 230
        Me.lblFrom.Text = "From Invoice Date:"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DFromDate
        '
        Me.C1DFromDate.AllowSpinLoop = False
        Me.C1DFromDate.Calendar.DayNameLength = 1
        Me.C1DFromDate.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DFromDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DFromDate.EmptyAsNull = True
        Me.C1DFromDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DFromDate.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDateMonth
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DFromDate, "GenInv_Form_PrSalesPerson.htm#PrSalesPerson_C1DFromDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DFromDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DFromDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DFromDate.Location = New System.Drawing.Point(226, 13)
        Me.C1DFromDate.Name = "C1DFromDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DFromDate, True)
        Me.C1DFromDate.Size = New System.Drawing.Size(136, 19)
        Me.C1DFromDate.TabIndex = 0
        Me.C1DFromDate.Tag = Nothing
        '
        'ChkBadDebt
        '
        Me.ChkBadDebt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkBadDebt, "GenInv_Form_PrSalesPerson.htm#PrSalesPerson_ChkBadDebt")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkBadDebt, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkBadDebt.Location = New System.Drawing.Point(426, 37)
        Me.ChkBadDebt.Name = "ChkBadDebt"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkBadDebt, True)
        Me.ChkBadDebt.Size = New System.Drawing.Size(338, 24)
        Me.ChkBadDebt.TabIndex = 2
        Me.ChkBadDebt.Text = "Include Invoices Marked as Bad Debt"
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.SkyBlue
        Me.lblMsg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMsg.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblMsg, "GenInv_Form_PrSalesPerson.htm#PrSalesPerson_lblMsg")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblMsg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMsg.Location = New System.Drawing.Point(426, 5)
        Me.lblMsg.Name = "lblMsg"
        Me.CNetHelpProvider.SetShowHelp(Me.lblMsg, True)
        Me.lblMsg.Size = New System.Drawing.Size(280, 22)
        Me.lblMsg.TabIndex = 229
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMsg.Visible = False
        '
        'lblTo
        '
        Me.lblTo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblTo, "GenInv_Form_PrSalesPerson.htm#PrSalesPerson_lblTo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblTo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblTo.Location = New System.Drawing.Point(25, 37)
        Me.lblTo.Name = "lblTo"
        Me.CNetHelpProvider.SetShowHelp(Me.lblTo, True)
        Me.lblTo.Size = New System.Drawing.Size(199, 18)
        Me.lblTo.TabIndex = 228
        Me.lblTo.Text = "To Invoice Date:"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DToDate
        '
        Me.C1DToDate.AllowSpinLoop = False
        Me.C1DToDate.Calendar.DayNameLength = 1
        Me.C1DToDate.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DToDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DToDate.EmptyAsNull = True
        Me.C1DToDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DToDate.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDateMonth
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DToDate, "GenInv_Form_PrSalesPerson.htm#PrSalesPerson_C1DToDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DToDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DToDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DToDate.Location = New System.Drawing.Point(226, 37)
        Me.C1DToDate.Name = "C1DToDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DToDate, True)
        Me.C1DToDate.Size = New System.Drawing.Size(136, 19)
        Me.C1DToDate.TabIndex = 1
        Me.C1DToDate.Tag = Nothing
        '
        'btnPrint
        '
        Me.btnPrint.AccessibleDescription = ""
        Me.btnPrint.AccessibleName = ""
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPrint.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnPrint, "GenInv_Form_PrSalesPerson.htm#PrSalesPerson_btnPrint")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnPrint, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPrint.Location = New System.Drawing.Point(372, 113)
        Me.btnPrint.Name = "btnPrint"
        Me.CNetHelpProvider.SetShowHelp(Me.btnPrint, True)
        Me.btnPrint.Size = New System.Drawing.Size(85, 27)
        Me.btnPrint.TabIndex = 5
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnPreview
        '
        Me.btnPreview.AccessibleDescription = ""
        Me.btnPreview.AccessibleName = ""
        Me.btnPreview.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPreview.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnPreview, "GenInv_Form_PrSalesPerson.htm#PrSalesPerson_btnPreview")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnPreview, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPreview.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPreview.Location = New System.Drawing.Point(172, 113)
        Me.btnPreview.Name = "btnPreview"
        Me.CNetHelpProvider.SetShowHelp(Me.btnPreview, True)
        Me.btnPreview.Size = New System.Drawing.Size(85, 27)
        Me.btnPreview.TabIndex = 4
        Me.btnPreview.Text = "P&review"
        Me.btnPreview.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.AccessibleDescription = ""
        Me.btnExit.AccessibleName = ""
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnExit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnExit, "GenInv_Form_PrSalesPerson.htm#PrSalesPerson_btnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExit.Location = New System.Drawing.Point(580, 113)
        Me.btnExit.Name = "btnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(85, 27)
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'gbLine
        '
        Me.gbLine.BackColor = System.Drawing.Color.Gray
        Me.gbLine.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbLine, "GenInv_Form_PrSalesPerson.htm#PrSalesPerson_gbLine")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbLine, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbLine.Location = New System.Drawing.Point(0, 105)
        Me.gbLine.Name = "gbLine"
        Me.CNetHelpProvider.SetShowHelp(Me.gbLine, True)
        Me.gbLine.Size = New System.Drawing.Size(884, 2)
        Me.gbLine.TabIndex = 234
        Me.gbLine.TabStop = False
        '
        'Pdoc
        '
        Me.Pdoc.DocumentInfo.Creator = "C1Reports Engine version 2.6.20101.54005"
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "JALDANIX_System.chm"
        '
        'PrSalesPerson
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(881, 150)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.gbLine)
        Me.Controls.Add(Me.lblFrom)
        Me.Controls.Add(Me.C1DFromDate)
        Me.Controls.Add(Me.ChkBadDebt)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.lblTo)
        Me.Controls.Add(Me.C1DToDate)
        Me.Controls.Add(Me.txtEmpCode)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblEmpName)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.CNetHelpProvider.SetHelpKeyword(Me, "GenInv_Form_PrSalesPerson.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PrSalesPerson"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Sales by Salesperson (Employee)"
        CType(Me.C1DFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DToDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtEmpCode As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblEmpName As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents C1DFromDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents ChkBadDebt As System.Windows.Forms.CheckBox
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents C1DToDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents gbLine As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents Pdoc As C1.C1Preview.C1PrintDocument
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
End Class
