<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDet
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.lblInvoice = New System.Windows.Forms.Label()
        Me.DbGDet = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.CmbType = New System.Windows.Forms.ComboBox()
        Me.txtDescript = New System.Windows.Forms.TextBox()
        Me.C1DWorkDate = New C1.Win.C1Input.C1DateEdit()
        Me.C1NQty = New C1.Win.C1Input.C1NumericEdit()
        Me.C1NEach = New C1.Win.C1Input.C1NumericEdit()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnChange = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        CType(Me.DbGDet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DWorkDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NEach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.lblInvoice.Location = New System.Drawing.Point(10, 10)
        Me.lblInvoice.Name = "lblInvoice"
        Me.lblInvoice.Size = New System.Drawing.Size(600, 18)
        Me.lblInvoice.TabIndex = 0
        Me.DbGDet.Location = New System.Drawing.Point(10, 34)
        Me.DbGDet.Name = "DbGDet"
        Me.DbGDet.Size = New System.Drawing.Size(780, 260)
        Me.DbGDet.TabIndex = 1
        Me.DbGDet.AllowUpdate = False
        Me.DbGDet.Caption = "Invoice Detail"
        Me.DbGDet.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.CmbType.Location = New System.Drawing.Point(10, 322)
        Me.CmbType.Name = "CmbType"
        Me.CmbType.Size = New System.Drawing.Size(130, 21)
        Me.CmbType.TabIndex = 2
        Me.CmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtDescript.Location = New System.Drawing.Point(145, 322)
        Me.txtDescript.Name = "txtDescript"
        Me.txtDescript.Size = New System.Drawing.Size(315, 21)
        Me.txtDescript.TabIndex = 3
        Me.txtDescript.MaxLength = 100
        Me.C1DWorkDate.Location = New System.Drawing.Point(465, 322)
        Me.C1DWorkDate.Name = "C1DWorkDate"
        Me.C1DWorkDate.Size = New System.Drawing.Size(110, 21)
        Me.C1DWorkDate.TabIndex = 4
        Me.C1NQty.Location = New System.Drawing.Point(580, 322)
        Me.C1NQty.Name = "C1NQty"
        Me.C1NQty.Size = New System.Drawing.Size(100, 21)
        Me.C1NQty.TabIndex = 5
        Me.C1NQty.DataType = GetType(Double)
        Me.C1NEach.Location = New System.Drawing.Point(685, 322)
        Me.C1NEach.Name = "C1NEach"
        Me.C1NEach.Size = New System.Drawing.Size(105, 21)
        Me.C1NEach.TabIndex = 6
        Me.C1NEach.DataType = GetType(Double)
        Me.btnAdd.Location = New System.Drawing.Point(10, 360)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(120, 27)
        Me.btnAdd.TabIndex = 7
        Me.btnAdd.Text = "&Add Line"
        Me.btnChange.Location = New System.Drawing.Point(140, 360)
        Me.btnChange.Name = "btnChange"
        Me.btnChange.Size = New System.Drawing.Size(120, 27)
        Me.btnChange.TabIndex = 8
        Me.btnChange.Text = "C&hange Line"
        Me.btnDelete.Location = New System.Drawing.Point(270, 360)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(120, 27)
        Me.btnDelete.TabIndex = 9
        Me.btnDelete.Text = "&Delete Line"
        Me.btnSave.Location = New System.Drawing.Point(540, 360)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(120, 27)
        Me.btnSave.TabIndex = 10
        Me.btnSave.Text = "&Save"
        Me.btnCancel.Location = New System.Drawing.Point(670, 360)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(120, 27)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "E&xit"
        '
        'FrmDet
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 400)
        Me.Controls.Add(Me.lblInvoice)
        Me.Controls.Add(Me.DbGDet)
        Me.Controls.Add(Me.CmbType)
        Me.Controls.Add(Me.txtDescript)
        Me.Controls.Add(Me.C1DWorkDate)
        Me.Controls.Add(Me.C1NQty)
        Me.Controls.Add(Me.C1NEach)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnChange)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TYPE", .Location = New System.Drawing.Point(10, 302), .Size = New System.Drawing.Size(130, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "DESCRIPTION", .Location = New System.Drawing.Point(145, 302), .Size = New System.Drawing.Size(315, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "WORK DATE", .Location = New System.Drawing.Point(465, 302), .Size = New System.Drawing.Size(110, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "QTY/HRS", .Location = New System.Drawing.Point(580, 302), .Size = New System.Drawing.Size(100, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "EACH", .Location = New System.Drawing.Point(685, 302), .Size = New System.Drawing.Size(105, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invoice Detail"
        CType(Me.DbGDet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DWorkDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NEach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblInvoice As System.Windows.Forms.Label
    Friend WithEvents DbGDet As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents CmbType As System.Windows.Forms.ComboBox
    Friend WithEvents txtDescript As System.Windows.Forms.TextBox
    Friend WithEvents C1DWorkDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents C1NQty As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents C1NEach As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnChange As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
