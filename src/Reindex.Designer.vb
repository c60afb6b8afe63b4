Partial Class ReIndex
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReIndex))
        Me.ChkInvoice = New System.Windows.Forms.CheckBox()
        Me.txtInvoiceDate = New System.Windows.Forms.TextBox()
        Me.txtInvoiceUser = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkCustomer = New System.Windows.Forms.CheckBox()
        Me.ChkInvType = New System.Windows.Forms.CheckBox()
        Me.ChkInvNote = New System.Windows.Forms.CheckBox()
        Me.ChkEmployee = New System.Windows.Forms.CheckBox()
        Me.ChkReceipts = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.ChkInvDet = New System.Windows.Forms.CheckBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.ChkTrans = New System.Windows.Forms.CheckBox()
        Me.TxtTransDate = New System.Windows.Forms.TextBox()
        Me.txtTransUser = New System.Windows.Forms.TextBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.ChkOffSet = New System.Windows.Forms.CheckBox()
        Me.ChkPaytype = New System.Windows.Forms.CheckBox()
        Me.ChkPassWd = New System.Windows.Forms.CheckBox()
        Me.txtCustomerUser = New System.Windows.Forms.TextBox()
        Me.txtInvTypeUser = New System.Windows.Forms.TextBox()
        Me.txtInvNoteUser = New System.Windows.Forms.TextBox()
        Me.txtEmployeeUser = New System.Windows.Forms.TextBox()
        Me.txtInvDetUser = New System.Windows.Forms.TextBox()
        Me.txtReceiptsUser = New System.Windows.Forms.TextBox()
        Me.txtOffSetUser = New System.Windows.Forms.TextBox()
        Me.txtPayTypeUser = New System.Windows.Forms.TextBox()
        Me.TxtPasswdUser = New System.Windows.Forms.TextBox()
        Me.txtCustomerDate = New System.Windows.Forms.TextBox()
        Me.txtInvTypeDate = New System.Windows.Forms.TextBox()
        Me.txtInvNoteDate = New System.Windows.Forms.TextBox()
        Me.txtEmployeeDate = New System.Windows.Forms.TextBox()
        Me.txtInvDetDate = New System.Windows.Forms.TextBox()
        Me.txtReceiptsDate = New System.Windows.Forms.TextBox()
        Me.txtOffSetDate = New System.Windows.Forms.TextBox()
        Me.txtPayTypeDate = New System.Windows.Forms.TextBox()
        Me.txtPassWdDate = New System.Windows.Forms.TextBox()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.btnIndex = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.PBar = New System.Windows.Forms.ProgressBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChkApType = New System.Windows.Forms.CheckBox()
        Me.txtApTypeDate = New System.Windows.Forms.TextBox()
        Me.txtApTypeUser = New System.Windows.Forms.TextBox()
        Me.ChkPayable = New System.Windows.Forms.CheckBox()
        Me.ChkVendor = New System.Windows.Forms.CheckBox()
        Me.txtPayableDate = New System.Windows.Forms.TextBox()
        Me.txtVendorDate = New System.Windows.Forms.TextBox()
        Me.txtPayableUser = New System.Windows.Forms.TextBox()
        Me.txtVendorUser = New System.Windows.Forms.TextBox()
        Me.C1SizerL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1SizerL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChkInvoice
        '
        Me.ChkInvoice.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkInvoice.Checked = True
        Me.ChkInvoice.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkInvoice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkInvoice, "GenInv_Form_ReIndex.htm#ReIndex_ChkInvoice")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkInvoice, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkInvoice.Location = New System.Drawing.Point(8, 24)
        Me.ChkInvoice.Name = "ChkInvoice"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkInvoice, True)
        Me.ChkInvoice.Size = New System.Drawing.Size(176, 22)
        Me.ChkInvoice.TabIndex = 0
        Me.ChkInvoice.Text = "Invoice Header File"
        Me.ChkInvoice.UseVisualStyleBackColor = False
        '
        'txtInvoiceDate
        '
        Me.txtInvoiceDate.BackColor = System.Drawing.Color.White
        Me.txtInvoiceDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtInvoiceDate, "GenInv_Form_ReIndex.htm#ReIndex_txtInvoiceDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtInvoiceDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInvoiceDate.Location = New System.Drawing.Point(208, 24)
        Me.txtInvoiceDate.Name = "txtInvoiceDate"
        Me.txtInvoiceDate.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.txtInvoiceDate, True)
        Me.txtInvoiceDate.Size = New System.Drawing.Size(120, 22)
        Me.txtInvoiceDate.TabIndex = 1
        '
        'txtInvoiceUser
        '
        Me.txtInvoiceUser.BackColor = System.Drawing.Color.White
        Me.txtInvoiceUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtInvoiceUser, "GenInv_Form_ReIndex.htm#ReIndex_txtInvoiceUser")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtInvoiceUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInvoiceUser.Location = New System.Drawing.Point(352, 24)
        Me.txtInvoiceUser.Name = "txtInvoiceUser"
        Me.txtInvoiceUser.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.txtInvoiceUser, True)
        Me.txtInvoiceUser.Size = New System.Drawing.Size(112, 22)
        Me.txtInvoiceUser.TabIndex = 2
        '
        'GroupBox2
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox2, "GenInv_Form_ReIndex.htm#ReIndex_GroupBox2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 48)
        Me.GroupBox2.Name = "GroupBox2"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox2.TabIndex = 68
        Me.GroupBox2.TabStop = False
        '
        'GroupBox1
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "GenInv_Form_ReIndex.htm#ReIndex_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox1.TabIndex = 69
        Me.GroupBox1.TabStop = False
        '
        'chkCustomer
        '
        Me.chkCustomer.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkCustomer.Checked = True
        Me.chkCustomer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.chkCustomer, "GenInv_Form_ReIndex.htm#ReIndex_chkCustomer")
        Me.CNetHelpProvider.SetHelpNavigator(Me.chkCustomer, System.Windows.Forms.HelpNavigator.Topic)
        Me.chkCustomer.Location = New System.Drawing.Point(8, 104)
        Me.chkCustomer.Name = "chkCustomer"
        Me.CNetHelpProvider.SetShowHelp(Me.chkCustomer, True)
        Me.chkCustomer.Size = New System.Drawing.Size(176, 22)
        Me.chkCustomer.TabIndex = 2
        Me.chkCustomer.Text = "Customer File"
        Me.chkCustomer.UseVisualStyleBackColor = False
        '
        'ChkInvType
        '
        Me.ChkInvType.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkInvType.Checked = True
        Me.ChkInvType.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkInvType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkInvType, "GenInv_Form_ReIndex.htm#ReIndex_ChkInvType")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkInvType, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkInvType.Location = New System.Drawing.Point(8, 264)
        Me.ChkInvType.Name = "ChkInvType"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkInvType, True)
        Me.ChkInvType.Size = New System.Drawing.Size(176, 22)
        Me.ChkInvType.TabIndex = 6
        Me.ChkInvType.Text = "Invoice Detail Type"
        Me.ChkInvType.UseVisualStyleBackColor = False
        '
        'ChkInvNote
        '
        Me.ChkInvNote.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkInvNote.Checked = True
        Me.ChkInvNote.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkInvNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkInvNote, "GenInv_Form_ReIndex.htm#ReIndex_ChkInvNote")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkInvNote, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkInvNote.Location = New System.Drawing.Point(8, 304)
        Me.ChkInvNote.Name = "ChkInvNote"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkInvNote, True)
        Me.ChkInvNote.Size = New System.Drawing.Size(176, 22)
        Me.ChkInvNote.TabIndex = 7
        Me.ChkInvNote.Text = "Invoice Notes"
        Me.ChkInvNote.UseVisualStyleBackColor = False
        '
        'ChkEmployee
        '
        Me.ChkEmployee.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkEmployee.Checked = True
        Me.ChkEmployee.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkEmployee.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkEmployee, "GenInv_Form_ReIndex.htm#ReIndex_ChkEmployee")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkEmployee, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkEmployee.Location = New System.Drawing.Point(8, 344)
        Me.ChkEmployee.Name = "ChkEmployee"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkEmployee, True)
        Me.ChkEmployee.Size = New System.Drawing.Size(176, 22)
        Me.ChkEmployee.TabIndex = 9
        Me.ChkEmployee.Text = "Employee File"
        Me.ChkEmployee.UseVisualStyleBackColor = False
        '
        'ChkReceipts
        '
        Me.ChkReceipts.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkReceipts.Checked = True
        Me.ChkReceipts.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkReceipts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkReceipts, "GenInv_Form_ReIndex.htm#ReIndex_ChkReceipts")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkReceipts, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkReceipts.Location = New System.Drawing.Point(8, 185)
        Me.ChkReceipts.Name = "ChkReceipts"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkReceipts, True)
        Me.ChkReceipts.Size = New System.Drawing.Size(176, 22)
        Me.ChkReceipts.TabIndex = 11
        Me.ChkReceipts.Text = "A/R Trans Receipt File"
        Me.ChkReceipts.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox5, "GenInv_Form_ReIndex.htm#ReIndex_GroupBox5")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox5, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox5.Location = New System.Drawing.Point(0, 88)
        Me.GroupBox5.Name = "GroupBox5"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox5, True)
        Me.GroupBox5.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox5.TabIndex = 82
        Me.GroupBox5.TabStop = False
        '
        'GroupBox3
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox3, "GenInv_Form_ReIndex.htm#ReIndex_GroupBox3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox3, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 128)
        Me.GroupBox3.Name = "GroupBox3"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox3, True)
        Me.GroupBox3.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox3.TabIndex = 83
        Me.GroupBox3.TabStop = False
        '
        'GroupBox4
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox4, "GenInv_Form_ReIndex.htm#ReIndex_GroupBox4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox4, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox4.Location = New System.Drawing.Point(0, 168)
        Me.GroupBox4.Name = "GroupBox4"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox4, True)
        Me.GroupBox4.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox4.TabIndex = 84
        Me.GroupBox4.TabStop = False
        '
        'GroupBox6
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox6, "GenInv_Form_ReIndex.htm#ReIndex_GroupBox6")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox6, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox6.Location = New System.Drawing.Point(0, 208)
        Me.GroupBox6.Name = "GroupBox6"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox6, True)
        Me.GroupBox6.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox6.TabIndex = 85
        Me.GroupBox6.TabStop = False
        '
        'GroupBox7
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox7, "GenInv_Form_ReIndex.htm#ReIndex_GroupBox7")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox7, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox7.Location = New System.Drawing.Point(0, 248)
        Me.GroupBox7.Name = "GroupBox7"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox7, True)
        Me.GroupBox7.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox7.TabIndex = 86
        Me.GroupBox7.TabStop = False
        '
        'GroupBox8
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox8, "GenInv_Form_ReIndex.htm#ReIndex_GroupBox8")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox8, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox8.Location = New System.Drawing.Point(0, 288)
        Me.GroupBox8.Name = "GroupBox8"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox8, True)
        Me.GroupBox8.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox8.TabIndex = 87
        Me.GroupBox8.TabStop = False
        '
        'GroupBox9
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox9, "GenInv_Form_ReIndex.htm#ReIndex_GroupBox9")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox9, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox9.Location = New System.Drawing.Point(0, 328)
        Me.GroupBox9.Name = "GroupBox9"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox9, True)
        Me.GroupBox9.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox9.TabIndex = 88
        Me.GroupBox9.TabStop = False
        '
        'GroupBox10
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox10, "GenInv_Form_ReIndex.htm#ReIndex_GroupBox10")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox10, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox10.Location = New System.Drawing.Point(0, 368)
        Me.GroupBox10.Name = "GroupBox10"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox10, True)
        Me.GroupBox10.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox10.TabIndex = 89
        Me.GroupBox10.TabStop = False
        '
        'ChkInvDet
        '
        Me.ChkInvDet.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkInvDet.Checked = True
        Me.ChkInvDet.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkInvDet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkInvDet, "GenInv_Form_ReIndex.htm#ReIndex_ChkInvDet")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkInvDet, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkInvDet.Location = New System.Drawing.Point(8, 62)
        Me.ChkInvDet.Name = "ChkInvDet"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkInvDet, True)
        Me.ChkInvDet.Size = New System.Drawing.Size(176, 22)
        Me.ChkInvDet.TabIndex = 10
        Me.ChkInvDet.Text = "Invoice Detail File"
        Me.ChkInvDet.UseVisualStyleBackColor = False
        '
        'GroupBox13
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox13, "GenInv_Form_ReIndex.htm#ReIndex_GroupBox13")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox13, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox13.Location = New System.Drawing.Point(0, 408)
        Me.GroupBox13.Name = "GroupBox13"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox13, True)
        Me.GroupBox13.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox13.TabIndex = 93
        Me.GroupBox13.TabStop = False
        '
        'GroupBox14
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox14, "GenInv_Form_ReIndex.htm#ReIndex_GroupBox14")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox14, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox14.Location = New System.Drawing.Point(192, 8)
        Me.GroupBox14.Name = "GroupBox14"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox14, True)
        Me.GroupBox14.Size = New System.Drawing.Size(8, 408)
        Me.GroupBox14.TabIndex = 94
        Me.GroupBox14.TabStop = False
        '
        'GroupBox15
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox15, "GenInv_Form_ReIndex.htm#ReIndex_GroupBox15")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox15, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox15.Location = New System.Drawing.Point(336, 8)
        Me.GroupBox15.Name = "GroupBox15"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox15, True)
        Me.GroupBox15.Size = New System.Drawing.Size(8, 408)
        Me.GroupBox15.TabIndex = 95
        Me.GroupBox15.TabStop = False
        '
        'GroupBox16
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox16, "GenInv_Form_ReIndex.htm#ReIndex_GroupBox16")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox16, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox16.Location = New System.Drawing.Point(472, 8)
        Me.GroupBox16.Name = "GroupBox16"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox16, True)
        Me.GroupBox16.Size = New System.Drawing.Size(8, 408)
        Me.GroupBox16.TabIndex = 96
        Me.GroupBox16.TabStop = False
        '
        'ChkTrans
        '
        Me.ChkTrans.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkTrans.Checked = True
        Me.ChkTrans.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkTrans.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkTrans, "GenInv_Form_ReIndex.htm#ReIndex_ChkTrans")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkTrans, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkTrans.Location = New System.Drawing.Point(8, 145)
        Me.ChkTrans.Name = "ChkTrans"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkTrans, True)
        Me.ChkTrans.Size = New System.Drawing.Size(176, 22)
        Me.ChkTrans.TabIndex = 12
        Me.ChkTrans.Text = "A/R Transaction File"
        Me.ChkTrans.UseVisualStyleBackColor = False
        '
        'TxtTransDate
        '
        Me.TxtTransDate.BackColor = System.Drawing.Color.White
        Me.TxtTransDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.TxtTransDate, "GenInv_Form_ReIndex.htm#ReIndex_TxtTransDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.TxtTransDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.TxtTransDate.Location = New System.Drawing.Point(208, 145)
        Me.TxtTransDate.Name = "TxtTransDate"
        Me.TxtTransDate.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.TxtTransDate, True)
        Me.TxtTransDate.Size = New System.Drawing.Size(120, 22)
        Me.TxtTransDate.TabIndex = 98
        '
        'txtTransUser
        '
        Me.txtTransUser.BackColor = System.Drawing.Color.White
        Me.txtTransUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtTransUser, "GenInv_Form_ReIndex.htm#ReIndex_txtTransUser")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtTransUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtTransUser.Location = New System.Drawing.Point(352, 144)
        Me.txtTransUser.Name = "txtTransUser"
        Me.txtTransUser.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.txtTransUser, True)
        Me.txtTransUser.Size = New System.Drawing.Size(112, 22)
        Me.txtTransUser.TabIndex = 99
        '
        'GroupBox17
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox17, "GenInv_Form_ReIndex.htm#ReIndex_GroupBox17")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox17, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox17.Location = New System.Drawing.Point(672, 8)
        Me.GroupBox17.Name = "GroupBox17"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox17, True)
        Me.GroupBox17.Size = New System.Drawing.Size(8, 408)
        Me.GroupBox17.TabIndex = 100
        Me.GroupBox17.TabStop = False
        '
        'GroupBox18
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox18, "GenInv_Form_ReIndex.htm#ReIndex_GroupBox18")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox18, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox18.Location = New System.Drawing.Point(816, 8)
        Me.GroupBox18.Name = "GroupBox18"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox18, True)
        Me.GroupBox18.Size = New System.Drawing.Size(8, 408)
        Me.GroupBox18.TabIndex = 101
        Me.GroupBox18.TabStop = False
        '
        'ChkOffSet
        '
        Me.ChkOffSet.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkOffSet.Checked = True
        Me.ChkOffSet.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkOffSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkOffSet, "GenInv_Form_ReIndex.htm#ReIndex_ChkOffSet")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkOffSet, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkOffSet.Location = New System.Drawing.Point(8, 228)
        Me.ChkOffSet.Name = "ChkOffSet"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkOffSet, True)
        Me.ChkOffSet.Size = New System.Drawing.Size(176, 22)
        Me.ChkOffSet.TabIndex = 13
        Me.ChkOffSet.Text = "Transaction Detail File"
        Me.ChkOffSet.UseVisualStyleBackColor = False
        '
        'ChkPaytype
        '
        Me.ChkPaytype.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkPaytype.Checked = True
        Me.ChkPaytype.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPaytype.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkPaytype, "GenInv_Form_ReIndex.htm#ReIndex_ChkPaytype")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkPaytype, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkPaytype.Location = New System.Drawing.Point(8, 380)
        Me.ChkPaytype.Name = "ChkPaytype"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkPaytype, True)
        Me.ChkPaytype.Size = New System.Drawing.Size(176, 22)
        Me.ChkPaytype.TabIndex = 14
        Me.ChkPaytype.Text = "Payment Type File"
        Me.ChkPaytype.UseVisualStyleBackColor = False
        '
        'ChkPassWd
        '
        Me.ChkPassWd.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkPassWd.Checked = True
        Me.ChkPassWd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPassWd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkPassWd, "GenInv_Form_ReIndex.htm#ReIndex_ChkPassWd")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkPassWd, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkPassWd.Location = New System.Drawing.Point(488, 145)
        Me.ChkPassWd.Name = "ChkPassWd"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkPassWd, True)
        Me.ChkPassWd.Size = New System.Drawing.Size(176, 22)
        Me.ChkPassWd.TabIndex = 23
        Me.ChkPassWd.Text = "System User File"
        Me.ChkPassWd.UseVisualStyleBackColor = False
        '
        'txtCustomerUser
        '
        Me.txtCustomerUser.BackColor = System.Drawing.Color.White
        Me.txtCustomerUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCustomerUser, "GenInv_Form_ReIndex.htm#ReIndex_txtCustomerUser")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCustomerUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCustomerUser.Location = New System.Drawing.Point(352, 104)
        Me.txtCustomerUser.Name = "txtCustomerUser"
        Me.txtCustomerUser.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.txtCustomerUser, True)
        Me.txtCustomerUser.Size = New System.Drawing.Size(112, 22)
        Me.txtCustomerUser.TabIndex = 106
        '
        'txtInvTypeUser
        '
        Me.txtInvTypeUser.BackColor = System.Drawing.Color.White
        Me.txtInvTypeUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtInvTypeUser, "GenInv_Form_ReIndex.htm#ReIndex_txtInvTypeUser")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtInvTypeUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInvTypeUser.Location = New System.Drawing.Point(352, 264)
        Me.txtInvTypeUser.Name = "txtInvTypeUser"
        Me.txtInvTypeUser.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.txtInvTypeUser, True)
        Me.txtInvTypeUser.Size = New System.Drawing.Size(112, 22)
        Me.txtInvTypeUser.TabIndex = 110
        '
        'txtInvNoteUser
        '
        Me.txtInvNoteUser.BackColor = System.Drawing.Color.White
        Me.txtInvNoteUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtInvNoteUser, "GenInv_Form_ReIndex.htm#ReIndex_txtInvNoteUser")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtInvNoteUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInvNoteUser.Location = New System.Drawing.Point(352, 304)
        Me.txtInvNoteUser.Name = "txtInvNoteUser"
        Me.txtInvNoteUser.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.txtInvNoteUser, True)
        Me.txtInvNoteUser.Size = New System.Drawing.Size(112, 22)
        Me.txtInvNoteUser.TabIndex = 111
        '
        'txtEmployeeUser
        '
        Me.txtEmployeeUser.BackColor = System.Drawing.Color.White
        Me.txtEmployeeUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtEmployeeUser, "GenInv_Form_ReIndex.htm#ReIndex_txtEmployeeUser")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtEmployeeUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEmployeeUser.Location = New System.Drawing.Point(352, 343)
        Me.txtEmployeeUser.Name = "txtEmployeeUser"
        Me.txtEmployeeUser.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.txtEmployeeUser, True)
        Me.txtEmployeeUser.Size = New System.Drawing.Size(112, 22)
        Me.txtEmployeeUser.TabIndex = 113
        '
        'txtInvDetUser
        '
        Me.txtInvDetUser.BackColor = System.Drawing.Color.White
        Me.txtInvDetUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtInvDetUser, "GenInv_Form_ReIndex.htm#ReIndex_txtInvDetUser")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtInvDetUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInvDetUser.Location = New System.Drawing.Point(352, 61)
        Me.txtInvDetUser.Name = "txtInvDetUser"
        Me.txtInvDetUser.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.txtInvDetUser, True)
        Me.txtInvDetUser.Size = New System.Drawing.Size(112, 22)
        Me.txtInvDetUser.TabIndex = 114
        '
        'txtReceiptsUser
        '
        Me.txtReceiptsUser.BackColor = System.Drawing.Color.White
        Me.txtReceiptsUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtReceiptsUser, "GenInv_Form_ReIndex.htm#ReIndex_txtReceiptsUser")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtReceiptsUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtReceiptsUser.Location = New System.Drawing.Point(352, 185)
        Me.txtReceiptsUser.Name = "txtReceiptsUser"
        Me.txtReceiptsUser.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.txtReceiptsUser, True)
        Me.txtReceiptsUser.Size = New System.Drawing.Size(112, 22)
        Me.txtReceiptsUser.TabIndex = 115
        '
        'txtOffSetUser
        '
        Me.txtOffSetUser.BackColor = System.Drawing.Color.White
        Me.txtOffSetUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtOffSetUser, "GenInv_Form_ReIndex.htm#ReIndex_txtOffSetUser")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtOffSetUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtOffSetUser.Location = New System.Drawing.Point(352, 227)
        Me.txtOffSetUser.Name = "txtOffSetUser"
        Me.txtOffSetUser.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.txtOffSetUser, True)
        Me.txtOffSetUser.Size = New System.Drawing.Size(112, 22)
        Me.txtOffSetUser.TabIndex = 116
        '
        'txtPayTypeUser
        '
        Me.txtPayTypeUser.BackColor = System.Drawing.Color.White
        Me.txtPayTypeUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPayTypeUser, "GenInv_Form_ReIndex.htm#ReIndex_txtPayTypeUser")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPayTypeUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPayTypeUser.Location = New System.Drawing.Point(352, 380)
        Me.txtPayTypeUser.Name = "txtPayTypeUser"
        Me.txtPayTypeUser.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.txtPayTypeUser, True)
        Me.txtPayTypeUser.Size = New System.Drawing.Size(112, 22)
        Me.txtPayTypeUser.TabIndex = 117
        '
        'TxtPasswdUser
        '
        Me.TxtPasswdUser.BackColor = System.Drawing.Color.White
        Me.TxtPasswdUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.TxtPasswdUser, "GenInv_Form_ReIndex.htm#ReIndex_TxtPasswdUser")
        Me.CNetHelpProvider.SetHelpNavigator(Me.TxtPasswdUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.TxtPasswdUser.Location = New System.Drawing.Point(832, 145)
        Me.TxtPasswdUser.Name = "TxtPasswdUser"
        Me.TxtPasswdUser.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.TxtPasswdUser, True)
        Me.TxtPasswdUser.Size = New System.Drawing.Size(112, 22)
        Me.TxtPasswdUser.TabIndex = 118
        '
        'txtCustomerDate
        '
        Me.txtCustomerDate.BackColor = System.Drawing.Color.White
        Me.txtCustomerDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCustomerDate, "GenInv_Form_ReIndex.htm#ReIndex_txtCustomerDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCustomerDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCustomerDate.Location = New System.Drawing.Point(208, 104)
        Me.txtCustomerDate.Name = "txtCustomerDate"
        Me.txtCustomerDate.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.txtCustomerDate, True)
        Me.txtCustomerDate.Size = New System.Drawing.Size(120, 22)
        Me.txtCustomerDate.TabIndex = 120
        '
        'txtInvTypeDate
        '
        Me.txtInvTypeDate.BackColor = System.Drawing.Color.White
        Me.txtInvTypeDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtInvTypeDate, "GenInv_Form_ReIndex.htm#ReIndex_txtInvTypeDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtInvTypeDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInvTypeDate.Location = New System.Drawing.Point(208, 264)
        Me.txtInvTypeDate.Name = "txtInvTypeDate"
        Me.txtInvTypeDate.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.txtInvTypeDate, True)
        Me.txtInvTypeDate.Size = New System.Drawing.Size(120, 22)
        Me.txtInvTypeDate.TabIndex = 124
        '
        'txtInvNoteDate
        '
        Me.txtInvNoteDate.BackColor = System.Drawing.Color.White
        Me.txtInvNoteDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtInvNoteDate, "GenInv_Form_ReIndex.htm#ReIndex_txtInvNoteDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtInvNoteDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInvNoteDate.Location = New System.Drawing.Point(208, 304)
        Me.txtInvNoteDate.Name = "txtInvNoteDate"
        Me.txtInvNoteDate.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.txtInvNoteDate, True)
        Me.txtInvNoteDate.Size = New System.Drawing.Size(120, 22)
        Me.txtInvNoteDate.TabIndex = 125
        '
        'txtEmployeeDate
        '
        Me.txtEmployeeDate.BackColor = System.Drawing.Color.White
        Me.txtEmployeeDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtEmployeeDate, "GenInv_Form_ReIndex.htm#ReIndex_txtEmployeeDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtEmployeeDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEmployeeDate.Location = New System.Drawing.Point(208, 343)
        Me.txtEmployeeDate.Name = "txtEmployeeDate"
        Me.txtEmployeeDate.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.txtEmployeeDate, True)
        Me.txtEmployeeDate.Size = New System.Drawing.Size(120, 22)
        Me.txtEmployeeDate.TabIndex = 127
        '
        'txtInvDetDate
        '
        Me.txtInvDetDate.BackColor = System.Drawing.Color.White
        Me.txtInvDetDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtInvDetDate, "GenInv_Form_ReIndex.htm#ReIndex_txtInvDetDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtInvDetDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInvDetDate.Location = New System.Drawing.Point(208, 62)
        Me.txtInvDetDate.Name = "txtInvDetDate"
        Me.txtInvDetDate.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.txtInvDetDate, True)
        Me.txtInvDetDate.Size = New System.Drawing.Size(120, 22)
        Me.txtInvDetDate.TabIndex = 128
        '
        'txtReceiptsDate
        '
        Me.txtReceiptsDate.BackColor = System.Drawing.Color.White
        Me.txtReceiptsDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtReceiptsDate, "GenInv_Form_ReIndex.htm#ReIndex_txtReceiptsDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtReceiptsDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtReceiptsDate.Location = New System.Drawing.Point(208, 184)
        Me.txtReceiptsDate.Name = "txtReceiptsDate"
        Me.txtReceiptsDate.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.txtReceiptsDate, True)
        Me.txtReceiptsDate.Size = New System.Drawing.Size(120, 22)
        Me.txtReceiptsDate.TabIndex = 129
        '
        'txtOffSetDate
        '
        Me.txtOffSetDate.BackColor = System.Drawing.Color.White
        Me.txtOffSetDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtOffSetDate, "GenInv_Form_ReIndex.htm#ReIndex_txtOffSetDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtOffSetDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtOffSetDate.Location = New System.Drawing.Point(208, 227)
        Me.txtOffSetDate.Name = "txtOffSetDate"
        Me.txtOffSetDate.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.txtOffSetDate, True)
        Me.txtOffSetDate.Size = New System.Drawing.Size(120, 22)
        Me.txtOffSetDate.TabIndex = 130
        '
        'txtPayTypeDate
        '
        Me.txtPayTypeDate.BackColor = System.Drawing.Color.White
        Me.txtPayTypeDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPayTypeDate, "GenInv_Form_ReIndex.htm#ReIndex_txtPayTypeDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPayTypeDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPayTypeDate.Location = New System.Drawing.Point(208, 379)
        Me.txtPayTypeDate.Name = "txtPayTypeDate"
        Me.txtPayTypeDate.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.txtPayTypeDate, True)
        Me.txtPayTypeDate.Size = New System.Drawing.Size(120, 22)
        Me.txtPayTypeDate.TabIndex = 131
        '
        'txtPassWdDate
        '
        Me.txtPassWdDate.BackColor = System.Drawing.Color.White
        Me.txtPassWdDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPassWdDate, "GenInv_Form_ReIndex.htm#ReIndex_txtPassWdDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPassWdDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPassWdDate.Location = New System.Drawing.Point(686, 144)
        Me.txtPassWdDate.Name = "txtPassWdDate"
        Me.txtPassWdDate.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.txtPassWdDate, True)
        Me.txtPassWdDate.Size = New System.Drawing.Size(120, 22)
        Me.txtPassWdDate.TabIndex = 132
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.SkyBlue
        Me.lblMsg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblMsg, "GenInv_Form_ReIndex.htm#ReIndex_lblMsg")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblMsg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMsg.Location = New System.Drawing.Point(569, 425)
        Me.lblMsg.Name = "lblMsg"
        Me.CNetHelpProvider.SetShowHelp(Me.lblMsg, True)
        Me.lblMsg.Size = New System.Drawing.Size(328, 32)
        Me.lblMsg.TabIndex = 133
        Me.lblMsg.Text = "Index File in Progress"
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnIndex
        '
        Me.btnIndex.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnIndex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnIndex, "GenInv_Form_ReIndex.htm#ReIndex_btnIndex")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnIndex, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnIndex.Location = New System.Drawing.Point(30, 455)
        Me.btnIndex.Name = "btnIndex"
        Me.CNetHelpProvider.SetShowHelp(Me.btnIndex, True)
        Me.btnIndex.Size = New System.Drawing.Size(145, 26)
        Me.btnIndex.TabIndex = 24
        Me.btnIndex.Text = "Index &Files Selected"
        Me.btnIndex.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnExit, "GenInv_Form_ReIndex.htm#ReIndex_btnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.Location = New System.Drawing.Point(294, 455)
        Me.btnExit.Name = "btnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(145, 26)
        Me.btnExit.TabIndex = 25
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'PBar
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.PBar, "GenInv_Form_ReIndex.htm#ReIndex_PBar")
        Me.CNetHelpProvider.SetHelpNavigator(Me.PBar, System.Windows.Forms.HelpNavigator.Topic)
        Me.PBar.Location = New System.Drawing.Point(601, 489)
        Me.PBar.Name = "PBar"
        Me.CNetHelpProvider.SetShowHelp(Me.PBar, True)
        Me.PBar.Size = New System.Drawing.Size(240, 24)
        Me.PBar.TabIndex = 134
        '
        'Label1
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "GenInv_Form_ReIndex.htm#ReIndex_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(641, 465)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(144, 16)
        Me.Label1.TabIndex = 135
        Me.Label1.Text = "Progress"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ChkApType
        '
        Me.ChkApType.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkApType.Checked = True
        Me.ChkApType.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkApType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkApType, "GenInv_Form_ReIndex.htm#ReIndex_ChkApType")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkApType, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkApType.Location = New System.Drawing.Point(488, 105)
        Me.ChkApType.Name = "ChkApType"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkApType, True)
        Me.ChkApType.Size = New System.Drawing.Size(176, 22)
        Me.ChkApType.TabIndex = 16
        Me.ChkApType.Text = "A/P Type Table"
        Me.ChkApType.UseVisualStyleBackColor = False
        '
        'txtApTypeDate
        '
        Me.txtApTypeDate.BackColor = System.Drawing.Color.White
        Me.txtApTypeDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtApTypeDate, "GenInv_Form_ReIndex.htm#ReIndex_txtApTypeDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtApTypeDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtApTypeDate.Location = New System.Drawing.Point(688, 104)
        Me.txtApTypeDate.Name = "txtApTypeDate"
        Me.txtApTypeDate.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.txtApTypeDate, True)
        Me.txtApTypeDate.Size = New System.Drawing.Size(120, 22)
        Me.txtApTypeDate.TabIndex = 140
        '
        'txtApTypeUser
        '
        Me.txtApTypeUser.BackColor = System.Drawing.Color.White
        Me.txtApTypeUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtApTypeUser, "GenInv_Form_ReIndex.htm#ReIndex_txtApTypeUser")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtApTypeUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtApTypeUser.Location = New System.Drawing.Point(832, 103)
        Me.txtApTypeUser.Name = "txtApTypeUser"
        Me.txtApTypeUser.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.txtApTypeUser, True)
        Me.txtApTypeUser.Size = New System.Drawing.Size(112, 22)
        Me.txtApTypeUser.TabIndex = 141
        '
        'ChkPayable
        '
        Me.ChkPayable.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkPayable.Checked = True
        Me.ChkPayable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPayable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkPayable, "GenInv_Form_ReIndex.htm#ReIndex_ChkPayable")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkPayable, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkPayable.Location = New System.Drawing.Point(488, 24)
        Me.ChkPayable.Name = "ChkPayable"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkPayable, True)
        Me.ChkPayable.Size = New System.Drawing.Size(176, 22)
        Me.ChkPayable.TabIndex = 20
        Me.ChkPayable.Text = "Payables File"
        Me.ChkPayable.UseVisualStyleBackColor = False
        '
        'ChkVendor
        '
        Me.ChkVendor.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkVendor.Checked = True
        Me.ChkVendor.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkVendor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkVendor, "GenInv_Form_ReIndex.htm#ReIndex_ChkVendor")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkVendor, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkVendor.Location = New System.Drawing.Point(488, 63)
        Me.ChkVendor.Name = "ChkVendor"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkVendor, True)
        Me.ChkVendor.Size = New System.Drawing.Size(176, 22)
        Me.ChkVendor.TabIndex = 21
        Me.ChkVendor.Text = "Vendor File"
        Me.ChkVendor.UseVisualStyleBackColor = False
        '
        'txtPayableDate
        '
        Me.txtPayableDate.BackColor = System.Drawing.Color.White
        Me.txtPayableDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPayableDate, "GenInv_Form_ReIndex.htm#ReIndex_txtPayableDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPayableDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPayableDate.Location = New System.Drawing.Point(688, 23)
        Me.txtPayableDate.Name = "txtPayableDate"
        Me.txtPayableDate.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.txtPayableDate, True)
        Me.txtPayableDate.Size = New System.Drawing.Size(120, 22)
        Me.txtPayableDate.TabIndex = 153
        '
        'txtVendorDate
        '
        Me.txtVendorDate.BackColor = System.Drawing.Color.White
        Me.txtVendorDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtVendorDate, "GenInv_Form_ReIndex.htm#ReIndex_txtVendorDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtVendorDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtVendorDate.Location = New System.Drawing.Point(688, 62)
        Me.txtVendorDate.Name = "txtVendorDate"
        Me.txtVendorDate.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.txtVendorDate, True)
        Me.txtVendorDate.Size = New System.Drawing.Size(120, 22)
        Me.txtVendorDate.TabIndex = 154
        '
        'txtPayableUser
        '
        Me.txtPayableUser.BackColor = System.Drawing.Color.White
        Me.txtPayableUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPayableUser, "GenInv_Form_ReIndex.htm#ReIndex_txtPayableUser")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPayableUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPayableUser.Location = New System.Drawing.Point(832, 23)
        Me.txtPayableUser.Name = "txtPayableUser"
        Me.txtPayableUser.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.txtPayableUser, True)
        Me.txtPayableUser.Size = New System.Drawing.Size(112, 22)
        Me.txtPayableUser.TabIndex = 155
        '
        'txtVendorUser
        '
        Me.txtVendorUser.BackColor = System.Drawing.Color.White
        Me.txtVendorUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtVendorUser, "GenInv_Form_ReIndex.htm#ReIndex_txtVendorUser")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtVendorUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtVendorUser.Location = New System.Drawing.Point(832, 62)
        Me.txtVendorUser.Name = "txtVendorUser"
        Me.txtVendorUser.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.txtVendorUser, True)
        Me.txtVendorUser.Size = New System.Drawing.Size(112, 22)
        Me.txtVendorUser.TabIndex = 156
        '
        'C1SizerL
        '
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "VSI_System.chm"
        '
        'ReIndex
        '
        Me.C1SizerL.SetAutoResize(Me, True)
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(948, 525)
        Me.Controls.Add(Me.txtVendorUser)
        Me.Controls.Add(Me.txtPayableUser)
        Me.Controls.Add(Me.txtVendorDate)
        Me.Controls.Add(Me.txtPayableDate)
        Me.Controls.Add(Me.ChkVendor)
        Me.Controls.Add(Me.ChkPayable)
        Me.Controls.Add(Me.txtApTypeUser)
        Me.Controls.Add(Me.txtApTypeDate)
        Me.Controls.Add(Me.ChkApType)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PBar)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnIndex)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.txtPassWdDate)
        Me.Controls.Add(Me.txtPayTypeDate)
        Me.Controls.Add(Me.txtOffSetDate)
        Me.Controls.Add(Me.txtReceiptsDate)
        Me.Controls.Add(Me.txtInvDetDate)
        Me.Controls.Add(Me.txtEmployeeDate)
        Me.Controls.Add(Me.txtInvNoteDate)
        Me.Controls.Add(Me.txtInvTypeDate)
        Me.Controls.Add(Me.txtCustomerDate)
        Me.Controls.Add(Me.TxtPasswdUser)
        Me.Controls.Add(Me.txtPayTypeUser)
        Me.Controls.Add(Me.txtOffSetUser)
        Me.Controls.Add(Me.txtReceiptsUser)
        Me.Controls.Add(Me.txtInvDetUser)
        Me.Controls.Add(Me.txtEmployeeUser)
        Me.Controls.Add(Me.txtInvNoteUser)
        Me.Controls.Add(Me.txtInvTypeUser)
        Me.Controls.Add(Me.txtCustomerUser)
        Me.Controls.Add(Me.txtTransUser)
        Me.Controls.Add(Me.TxtTransDate)
        Me.Controls.Add(Me.txtInvoiceUser)
        Me.Controls.Add(Me.txtInvoiceDate)
        Me.Controls.Add(Me.ChkPassWd)
        Me.Controls.Add(Me.ChkPaytype)
        Me.Controls.Add(Me.ChkOffSet)
        Me.Controls.Add(Me.GroupBox18)
        Me.Controls.Add(Me.GroupBox17)
        Me.Controls.Add(Me.ChkTrans)
        Me.Controls.Add(Me.GroupBox16)
        Me.Controls.Add(Me.GroupBox15)
        Me.Controls.Add(Me.GroupBox14)
        Me.Controls.Add(Me.GroupBox13)
        Me.Controls.Add(Me.ChkInvDet)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.ChkReceipts)
        Me.Controls.Add(Me.ChkEmployee)
        Me.Controls.Add(Me.ChkInvNote)
        Me.Controls.Add(Me.ChkInvType)
        Me.Controls.Add(Me.chkCustomer)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ChkInvoice)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "GenInv_Form_ReIndex.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ReIndex"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Re-Index System Data files"
        CType(Me.C1SizerL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents C1SizerL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents btnIndex As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents chkCustomer As System.Windows.Forms.CheckBox
    Friend WithEvents PBar As System.Windows.Forms.ProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ChkInvoice As System.Windows.Forms.CheckBox
    Friend WithEvents txtInvoiceDate As System.Windows.Forms.TextBox
    Friend WithEvents txtInvoiceUser As System.Windows.Forms.TextBox
    Friend WithEvents ChkInvType As System.Windows.Forms.CheckBox
    Friend WithEvents ChkInvNote As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEmployee As System.Windows.Forms.CheckBox
    Friend WithEvents ChkReceipts As System.Windows.Forms.CheckBox
    Friend WithEvents ChkInvDet As System.Windows.Forms.CheckBox
    Friend WithEvents ChkTrans As System.Windows.Forms.CheckBox
    Friend WithEvents TxtTransDate As System.Windows.Forms.TextBox
    Friend WithEvents txtTransUser As System.Windows.Forms.TextBox
    Friend WithEvents ChkOffSet As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPaytype As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPassWd As System.Windows.Forms.CheckBox
    Friend WithEvents txtCustomerUser As System.Windows.Forms.TextBox
    Friend WithEvents txtInvTypeUser As System.Windows.Forms.TextBox
    Friend WithEvents txtInvNoteUser As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployeeUser As System.Windows.Forms.TextBox
    Friend WithEvents txtInvDetUser As System.Windows.Forms.TextBox
    Friend WithEvents txtReceiptsUser As System.Windows.Forms.TextBox
    Friend WithEvents txtOffSetUser As System.Windows.Forms.TextBox
    Friend WithEvents txtPayTypeUser As System.Windows.Forms.TextBox
    Friend WithEvents TxtPasswdUser As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerDate As System.Windows.Forms.TextBox
    Friend WithEvents txtInvTypeDate As System.Windows.Forms.TextBox
    Friend WithEvents txtInvNoteDate As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployeeDate As System.Windows.Forms.TextBox
    Friend WithEvents txtInvDetDate As System.Windows.Forms.TextBox
    Friend WithEvents txtReceiptsDate As System.Windows.Forms.TextBox
    Friend WithEvents txtOffSetDate As System.Windows.Forms.TextBox
    Friend WithEvents txtPayTypeDate As System.Windows.Forms.TextBox
    Friend WithEvents txtPassWdDate As System.Windows.Forms.TextBox
    Friend WithEvents ChkApType As System.Windows.Forms.CheckBox
    Friend WithEvents txtApTypeDate As System.Windows.Forms.TextBox
    Friend WithEvents txtApTypeUser As System.Windows.Forms.TextBox
    Friend WithEvents ChkPayable As System.Windows.Forms.CheckBox
    Friend WithEvents ChkVendor As System.Windows.Forms.CheckBox
    Friend WithEvents txtPayableDate As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorDate As System.Windows.Forms.TextBox
    Friend WithEvents txtPayableUser As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorUser As System.Windows.Forms.TextBox
End Class
