<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrLetterH
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents RLetter As System.Windows.Forms.RichTextBox
    Friend WithEvents TSMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents TBOpenFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents TBSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents TBFonts As System.Windows.Forms.ToolStripButton
    Friend WithEvents TBPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents TBEMail As System.Windows.Forms.ToolStripButton
    Friend WithEvents TBExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents FontShow As System.Windows.Forms.FontDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Pdoc As C1.C1Preview.C1PrintDocument
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents PBox As PictureBox


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrLetterH))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.PBox = New System.Windows.Forms.PictureBox()
        Me.RLetter = New System.Windows.Forms.RichTextBox()
        Me.TSMenu = New System.Windows.Forms.ToolStrip()
        Me.TBOpenFile = New System.Windows.Forms.ToolStripButton()
        Me.TBSave = New System.Windows.Forms.ToolStripButton()
        Me.TBFonts = New System.Windows.Forms.ToolStripButton()
        Me.TBPrint = New System.Windows.Forms.ToolStripButton()
        Me.TBEMail = New System.Windows.Forms.ToolStripButton()
        Me.TBExit = New System.Windows.Forms.ToolStripButton()
        Me.FontShow = New System.Windows.Forms.FontDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.Pdoc = New C1.C1Preview.C1PrintDocument()
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.PBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TSMenu.SuspendLayout()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PBox
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.PBox, "Invoicing_Form_PrLetterH.htm#PrLetterH_PBox")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.PBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.PBox.Location = New System.Drawing.Point(891, 574)
        Me.PBox.Name = "PBox"
        Me.SyraLioHelpProvider.SetShowHelp(Me.PBox, True)
        Me.PBox.Size = New System.Drawing.Size(40, 32)
        Me.PBox.TabIndex = 228
        Me.PBox.TabStop = False
        Me.PBox.Visible = False
        '
        'RLetter
        '
        Me.RLetter.AcceptsTab = True
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.RLetter, "Invoicing_Form_PrLetterH.htm#PrLetterH_RLetter")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.RLetter, System.Windows.Forms.HelpNavigator.Topic)
        Me.RLetter.Location = New System.Drawing.Point(12, 53)
        Me.RLetter.Name = "RLetter"
        Me.SyraLioHelpProvider.SetShowHelp(Me.RLetter, True)
        Me.RLetter.Size = New System.Drawing.Size(927, 515)
        Me.RLetter.TabIndex = 229
        Me.RLetter.Text = ""
        '
        'TSMenu
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.TSMenu, "Invoicing_Form_PrLetterH.htm#PrLetterH_TSMenu")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.TSMenu, System.Windows.Forms.HelpNavigator.Topic)
        Me.TSMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.TSMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TBOpenFile, Me.TBSave, Me.TBFonts, Me.TBPrint, Me.TBEMail, Me.TBExit})
        Me.TSMenu.Location = New System.Drawing.Point(0, 0)
        Me.TSMenu.Name = "TSMenu"
        Me.SyraLioHelpProvider.SetShowHelp(Me.TSMenu, True)
        Me.TSMenu.Size = New System.Drawing.Size(951, 27)
        Me.TSMenu.TabIndex = 230
        '
        'TBOpenFile
        '
        Me.TBOpenFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBOpenFile.Image = CType(resources.GetObject("TBOpenFile.Image"), System.Drawing.Image)
        Me.TBOpenFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBOpenFile.Name = "TBOpenFile"
        Me.TBOpenFile.Size = New System.Drawing.Size(24, 24)
        Me.TBOpenFile.Text = "Open File"
        Me.TBOpenFile.ToolTipText = "Open File"
        '
        'TBSave
        '
        Me.TBSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBSave.Image = CType(resources.GetObject("TBSave.Image"), System.Drawing.Image)
        Me.TBSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBSave.Name = "TBSave"
        Me.TBSave.Size = New System.Drawing.Size(24, 24)
        Me.TBSave.Text = "Save File"
        '
        'TBFonts
        '
        Me.TBFonts.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBFonts.Image = CType(resources.GetObject("TBFonts.Image"), System.Drawing.Image)
        Me.TBFonts.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBFonts.Name = "TBFonts"
        Me.TBFonts.Size = New System.Drawing.Size(24, 24)
        Me.TBFonts.Text = "Fonts"
        Me.TBFonts.ToolTipText = "Select Font"
        '
        'TBPrint
        '
        Me.TBPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBPrint.Image = CType(resources.GetObject("TBPrint.Image"), System.Drawing.Image)
        Me.TBPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBPrint.Name = "TBPrint"
        Me.TBPrint.Size = New System.Drawing.Size(24, 24)
        Me.TBPrint.Text = "Print"
        Me.TBPrint.ToolTipText = "Print Document"
        '
        'TBEMail
        '
        Me.TBEMail.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBEMail.Image = CType(resources.GetObject("TBEMail.Image"), System.Drawing.Image)
        Me.TBEMail.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBEMail.Name = "TBEMail"
        Me.TBEMail.Size = New System.Drawing.Size(24, 24)
        Me.TBEMail.Text = "E-Mail"
        Me.TBEMail.ToolTipText = "E-Mail as PDF File"
        '
        'TBExit
        '
        Me.TBExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBExit.Image = CType(resources.GetObject("TBExit.Image"), System.Drawing.Image)
        Me.TBExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBExit.Name = "TBExit"
        Me.TBExit.Size = New System.Drawing.Size(24, 24)
        Me.TBExit.Text = "Exit"
        Me.TBExit.ToolTipText = "Close Screen"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        '
        'Pdoc
        '
        Me.Pdoc.DocumentInfo.Creator = "C1Reports Engine version 2.6.20102.54120"
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "JALDANIX_System.chm"
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'PrLetterH
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 13)
        Me.ClientSize = New System.Drawing.Size(951, 619)
        Me.Controls.Add(Me.TSMenu)
        Me.Controls.Add(Me.RLetter)
        Me.Controls.Add(Me.PBox)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_PrLetterH.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PrLetterH"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Letterhead"
        CType(Me.PBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TSMenu.ResumeLayout(False)
        Me.TSMenu.PerformLayout()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
