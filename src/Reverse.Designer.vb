<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Reverse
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
        Me.txtSchCustCode = New System.Windows.Forms.TextBox()
        Me.lblCustName = New System.Windows.Forms.Label()
        Me.DbGRec = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.btnReverse = New System.Windows.Forms.Button()
        Me.btnView = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        CType(Me.DbGRec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.txtSchCustCode.Location = New System.Drawing.Point(182, 18)
        Me.txtSchCustCode.Name = "txtSchCustCode"
        Me.txtSchCustCode.Size = New System.Drawing.Size(200, 21)
        Me.txtSchCustCode.TabIndex = 0
        Me.txtSchCustCode.MaxLength = 20
        Me.lblCustName.Location = New System.Drawing.Point(386, 18)
        Me.lblCustName.Name = "lblCustName"
        Me.lblCustName.Size = New System.Drawing.Size(475, 20)
        Me.lblCustName.TabIndex = 1
        Me.lblCustName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DbGRec.Location = New System.Drawing.Point(12, 70)
        Me.DbGRec.Name = "DbGRec"
        Me.DbGRec.Size = New System.Drawing.Size(896, 409)
        Me.DbGRec.TabIndex = 2
        Me.DbGRec.AllowUpdate = False
        Me.DbGRec.Caption = "Payments Received List"
        Me.DbGRec.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.btnReverse.Location = New System.Drawing.Point(188, 494)
        Me.btnReverse.Name = "btnReverse"
        Me.btnReverse.Size = New System.Drawing.Size(135, 27)
        Me.btnReverse.TabIndex = 3
        Me.btnReverse.Text = "&Reverse Highlighted"
        Me.btnView.Location = New System.Drawing.Point(402, 494)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(100, 27)
        Me.btnView.TabIndex = 4
        Me.btnView.Text = "&View Detail"
        Me.BtnExit.Location = New System.Drawing.Point(621, 494)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(100, 27)
        Me.BtnExit.TabIndex = 5
        Me.BtnExit.Text = "E&xit"
        '
        'Reverse
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(915, 532)
        Me.Controls.Add(Me.txtSchCustCode)
        Me.Controls.Add(Me.lblCustName)
        Me.Controls.Add(Me.DbGRec)
        Me.Controls.Add(Me.btnReverse)
        Me.Controls.Add(Me.btnView)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Customer Code:", .Location = New System.Drawing.Point(53, 20), .Size = New System.Drawing.Size(128, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight})
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Reverse"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reverse Payment Received"
        CType(Me.DbGRec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtSchCustCode As System.Windows.Forms.TextBox
    Friend WithEvents lblCustName As System.Windows.Forms.Label
    Friend WithEvents DbGRec As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnReverse As System.Windows.Forms.Button
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
