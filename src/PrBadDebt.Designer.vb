<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrBadDebt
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
        Me.C1DFromDate = New C1.Win.C1Input.C1DateEdit()
        Me.C1DToDate = New C1.Win.C1Input.C1DateEdit()
        Me.txtCust_Code = New System.Windows.Forms.TextBox()
        Me.ChkPaid = New System.Windows.Forms.CheckBox()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.Pdoc = New C1.C1Preview.C1PrintDocument()
        CType(Me.C1DFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DToDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.C1DFromDate.Location = New System.Drawing.Point(145, 12)
        Me.C1DFromDate.Name = "C1DFromDate"
        Me.C1DFromDate.Size = New System.Drawing.Size(110, 21)
        Me.C1DFromDate.TabIndex = 0
        Me.C1DToDate.Location = New System.Drawing.Point(320, 12)
        Me.C1DToDate.Name = "C1DToDate"
        Me.C1DToDate.Size = New System.Drawing.Size(110, 21)
        Me.C1DToDate.TabIndex = 1
        Me.txtCust_Code.Location = New System.Drawing.Point(145, 40)
        Me.txtCust_Code.Name = "txtCust_Code"
        Me.txtCust_Code.Size = New System.Drawing.Size(200, 21)
        Me.txtCust_Code.TabIndex = 2
        Me.txtCust_Code.MaxLength = 20
        Me.ChkPaid.Location = New System.Drawing.Point(145, 68)
        Me.ChkPaid.Name = "ChkPaid"
        Me.ChkPaid.Size = New System.Drawing.Size(300, 20)
        Me.ChkPaid.TabIndex = 3
        Me.ChkPaid.Text = "Bad Debts Recovered (Paid)"
        Me.btnPreview.Location = New System.Drawing.Point(40, 104)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(100, 27)
        Me.btnPreview.TabIndex = 4
        Me.btnPreview.Text = "P&review"
        Me.btnPrint.Location = New System.Drawing.Point(180, 104)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(100, 27)
        Me.btnPrint.TabIndex = 5
        Me.btnPrint.Text = "&Print"
        Me.btnExit.Location = New System.Drawing.Point(320, 104)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(100, 27)
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "E&xit"
        '
        'PrBadDebt
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 145)
        Me.Controls.Add(Me.C1DFromDate)
        Me.Controls.Add(Me.C1DToDate)
        Me.Controls.Add(Me.txtCust_Code)
        Me.Controls.Add(Me.ChkPaid)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "From Date:", .Location = New System.Drawing.Point(10, 14), .Size = New System.Drawing.Size(133, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "To:", .Location = New System.Drawing.Point(260, 14), .Size = New System.Drawing.Size(58, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Customer Code:", .Location = New System.Drawing.Point(10, 42), .Size = New System.Drawing.Size(133, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PrBadDebt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Bad Debt Invoice List"
        CType(Me.C1DFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DToDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents C1DFromDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents C1DToDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents txtCust_Code As System.Windows.Forms.TextBox
    Friend WithEvents ChkPaid As System.Windows.Forms.CheckBox
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents Pdoc As C1.C1Preview.C1PrintDocument
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
