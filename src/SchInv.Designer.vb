<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SchInv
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
        Me.rbNumber = New System.Windows.Forms.RadioButton()
        Me.rbCust = New System.Windows.Forms.RadioButton()
        Me.rbName = New System.Windows.Forms.RadioButton()
        Me.rbPONum = New System.Windows.Forms.RadioButton()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.DbGInv = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        CType(Me.DbGInv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.rbNumber.Location = New System.Drawing.Point(10, 10)
        Me.rbNumber.Name = "rbNumber"
        Me.rbNumber.Size = New System.Drawing.Size(130, 20)
        Me.rbNumber.TabIndex = 0
        Me.rbNumber.Text = "Invoice #"
        Me.rbCust.Location = New System.Drawing.Point(145, 10)
        Me.rbCust.Name = "rbCust"
        Me.rbCust.Size = New System.Drawing.Size(130, 20)
        Me.rbCust.TabIndex = 1
        Me.rbCust.Text = "Customer Code"
        Me.rbName.Location = New System.Drawing.Point(280, 10)
        Me.rbName.Name = "rbName"
        Me.rbName.Size = New System.Drawing.Size(130, 20)
        Me.rbName.TabIndex = 2
        Me.rbName.Text = "Bill To Name"
        Me.rbPONum.Location = New System.Drawing.Point(415, 10)
        Me.rbPONum.Name = "rbPONum"
        Me.rbPONum.Size = New System.Drawing.Size(130, 20)
        Me.rbPONum.TabIndex = 3
        Me.rbPONum.Text = "P.O. #"
        Me.txtSearch.Location = New System.Drawing.Point(115, 38)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(300, 21)
        Me.txtSearch.TabIndex = 4
        Me.txtSearch.MaxLength = 50
        Me.btnSearch.Location = New System.Drawing.Point(425, 35)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(100, 27)
        Me.btnSearch.TabIndex = 5
        Me.btnSearch.Text = "&Search"
        Me.DbGInv.Location = New System.Drawing.Point(10, 72)
        Me.DbGInv.Name = "DbGInv"
        Me.DbGInv.Size = New System.Drawing.Size(700, 300)
        Me.DbGInv.TabIndex = 6
        Me.DbGInv.AllowUpdate = False
        Me.DbGInv.Caption = "Invoices Found"
        Me.DbGInv.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.btnOK.Location = New System.Drawing.Point(200, 382)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(100, 27)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "&Ok"
        Me.btnExit.Location = New System.Drawing.Point(420, 382)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(100, 27)
        Me.btnExit.TabIndex = 8
        Me.btnExit.Text = "E&xit"
        '
        'SchInv
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 420)
        Me.Controls.Add(Me.rbNumber)
        Me.Controls.Add(Me.rbCust)
        Me.Controls.Add(Me.rbName)
        Me.Controls.Add(Me.rbPONum)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.DbGInv)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Search For:", .Location = New System.Drawing.Point(10, 40), .Size = New System.Drawing.Size(103, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SchInv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Search Invoice by Customer / Invoice Number"
        CType(Me.DbGInv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents rbNumber As System.Windows.Forms.RadioButton
    Friend WithEvents rbCust As System.Windows.Forms.RadioButton
    Friend WithEvents rbName As System.Windows.Forms.RadioButton
    Friend WithEvents rbPONum As System.Windows.Forms.RadioButton
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents DbGInv As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
