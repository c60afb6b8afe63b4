<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrInv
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
        Me.C1NFromInv = New C1.Win.C1Input.C1NumericEdit()
        Me.C1NToInv = New C1.Win.C1Input.C1NumericEdit()
        Me.C1DFromDate = New C1.Win.C1Input.C1DateEdit()
        Me.C1DToDate = New C1.Win.C1Input.C1DateEdit()
        Me.txtCust_Code = New System.Windows.Forms.TextBox()
        Me.ChkPosted = New System.Windows.Forms.CheckBox()
        Me.ChkEnvelope = New System.Windows.Forms.CheckBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        CType(Me.C1NFromInv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NToInv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DToDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.C1NFromInv.Location = New System.Drawing.Point(145, 12)
        Me.C1NFromInv.Name = "C1NFromInv"
        Me.C1NFromInv.Size = New System.Drawing.Size(110, 21)
        Me.C1NFromInv.TabIndex = 0
        Me.C1NFromInv.DataType = GetType(Long)
        Me.C1NToInv.Location = New System.Drawing.Point(320, 12)
        Me.C1NToInv.Name = "C1NToInv"
        Me.C1NToInv.Size = New System.Drawing.Size(110, 21)
        Me.C1NToInv.TabIndex = 1
        Me.C1NToInv.DataType = GetType(Long)
        Me.C1DFromDate.Location = New System.Drawing.Point(145, 40)
        Me.C1DFromDate.Name = "C1DFromDate"
        Me.C1DFromDate.Size = New System.Drawing.Size(110, 21)
        Me.C1DFromDate.TabIndex = 2
        Me.C1DToDate.Location = New System.Drawing.Point(320, 40)
        Me.C1DToDate.Name = "C1DToDate"
        Me.C1DToDate.Size = New System.Drawing.Size(110, 21)
        Me.C1DToDate.TabIndex = 3
        Me.txtCust_Code.Location = New System.Drawing.Point(145, 68)
        Me.txtCust_Code.Name = "txtCust_Code"
        Me.txtCust_Code.Size = New System.Drawing.Size(200, 21)
        Me.txtCust_Code.TabIndex = 4
        Me.txtCust_Code.MaxLength = 20
        Me.ChkPosted.Location = New System.Drawing.Point(145, 96)
        Me.ChkPosted.Name = "ChkPosted"
        Me.ChkPosted.Size = New System.Drawing.Size(300, 20)
        Me.ChkPosted.TabIndex = 5
        Me.ChkPosted.Text = "Posted (Closed) Invoices only"
        Me.ChkEnvelope.Location = New System.Drawing.Point(145, 120)
        Me.ChkEnvelope.Name = "ChkEnvelope"
        Me.ChkEnvelope.Size = New System.Drawing.Size(300, 20)
        Me.ChkEnvelope.TabIndex = 6
        Me.ChkEnvelope.Text = "Print Envelopes"
        Me.btnPrint.Location = New System.Drawing.Point(110, 156)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(100, 27)
        Me.btnPrint.TabIndex = 7
        Me.btnPrint.Text = "&Print"
        Me.btnExit.Location = New System.Drawing.Point(250, 156)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(100, 27)
        Me.btnExit.TabIndex = 8
        Me.btnExit.Text = "E&xit"
        '
        'PrInv
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 195)
        Me.Controls.Add(Me.C1NFromInv)
        Me.Controls.Add(Me.C1NToInv)
        Me.Controls.Add(Me.C1DFromDate)
        Me.Controls.Add(Me.C1DToDate)
        Me.Controls.Add(Me.txtCust_Code)
        Me.Controls.Add(Me.ChkPosted)
        Me.Controls.Add(Me.ChkEnvelope)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "From Invoice #:", .Location = New System.Drawing.Point(10, 14), .Size = New System.Drawing.Size(133, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "To:", .Location = New System.Drawing.Point(260, 14), .Size = New System.Drawing.Size(58, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "From Inv. Date:", .Location = New System.Drawing.Point(10, 42), .Size = New System.Drawing.Size(133, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "To:", .Location = New System.Drawing.Point(260, 42), .Size = New System.Drawing.Size(58, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Customer Code:", .Location = New System.Drawing.Point(10, 70), .Size = New System.Drawing.Size(133, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PrInv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Invoices"
        CType(Me.C1NFromInv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NToInv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DToDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents C1NFromInv As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents C1NToInv As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents C1DFromDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents C1DToDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents txtCust_Code As System.Windows.Forms.TextBox
    Friend WithEvents ChkPosted As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEnvelope As System.Windows.Forms.CheckBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
