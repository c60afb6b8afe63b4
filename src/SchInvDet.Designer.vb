<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SchInvDet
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
        Me.rbDescript = New System.Windows.Forms.RadioButton()
        Me.rbType = New System.Windows.Forms.RadioButton()
        Me.rbWorkDate = New System.Windows.Forms.RadioButton()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.C1DWorkDate = New C1.Win.C1Input.C1DateEdit()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.DbGDet = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        CType(Me.C1DWorkDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DbGDet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.rbDescript.Location = New System.Drawing.Point(10, 10)
        Me.rbDescript.Name = "rbDescript"
        Me.rbDescript.Size = New System.Drawing.Size(130, 20)
        Me.rbDescript.TabIndex = 0
        Me.rbDescript.Text = "Description"
        Me.rbType.Location = New System.Drawing.Point(145, 10)
        Me.rbType.Name = "rbType"
        Me.rbType.Size = New System.Drawing.Size(130, 20)
        Me.rbType.TabIndex = 1
        Me.rbType.Text = "Detail Type"
        Me.rbWorkDate.Location = New System.Drawing.Point(280, 10)
        Me.rbWorkDate.Name = "rbWorkDate"
        Me.rbWorkDate.Size = New System.Drawing.Size(130, 20)
        Me.rbWorkDate.TabIndex = 2
        Me.rbWorkDate.Text = "Work Date"
        Me.txtSearch.Location = New System.Drawing.Point(115, 38)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(300, 21)
        Me.txtSearch.TabIndex = 3
        Me.txtSearch.MaxLength = 100
        Me.C1DWorkDate.Location = New System.Drawing.Point(420, 38)
        Me.C1DWorkDate.Name = "C1DWorkDate"
        Me.C1DWorkDate.Size = New System.Drawing.Size(110, 21)
        Me.C1DWorkDate.TabIndex = 4
        Me.btnSearch.Location = New System.Drawing.Point(540, 35)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(100, 27)
        Me.btnSearch.TabIndex = 5
        Me.btnSearch.Text = "&Search"
        Me.DbGDet.Location = New System.Drawing.Point(10, 72)
        Me.DbGDet.Name = "DbGDet"
        Me.DbGDet.Size = New System.Drawing.Size(700, 300)
        Me.DbGDet.TabIndex = 6
        Me.DbGDet.AllowUpdate = False
        Me.DbGDet.Caption = "Invoice Detail Found"
        Me.DbGDet.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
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
        'SchInvDet
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 420)
        Me.Controls.Add(Me.rbDescript)
        Me.Controls.Add(Me.rbType)
        Me.Controls.Add(Me.rbWorkDate)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.C1DWorkDate)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.DbGDet)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Search For:", .Location = New System.Drawing.Point(10, 40), .Size = New System.Drawing.Size(103, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SchInvDet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Search Invoice by Detail"
        CType(Me.C1DWorkDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DbGDet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents rbDescript As System.Windows.Forms.RadioButton
    Friend WithEvents rbType As System.Windows.Forms.RadioButton
    Friend WithEvents rbWorkDate As System.Windows.Forms.RadioButton
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents C1DWorkDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents DbGDet As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
