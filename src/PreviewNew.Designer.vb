<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PreviewNew
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PreviewNew))
        Me.C1PInv = New C1.Win.C1Preview.C1PrintPreviewControl()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1PInv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1PInv.PreviewPane, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1PInv.SuspendLayout()
        Me.SuspendLayout()
        '
        'C1PInv
        '
        Me.C1PInv.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1PInv, "GenInv_Form_PreviewNew.htm#PreviewNew_C1PInv")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1PInv, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1PInv.ImageSet = CType(4, C1.Win.C1Preview.ImageSetEnum)
        Me.C1PInv.Location = New System.Drawing.Point(0, 30)
        Me.C1PInv.Name = "C1PInv"
        '
        'C1PInv.PreviewPane
        '
        Me.C1PInv.PreviewPane.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1PInv.PreviewPane, "GenInv_Form_PreviewNew.htm#PreviewNew_previewPane")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1PInv.PreviewPane, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1PInv.PreviewPane.IntegrateExternalTools = True
        Me.CNetHelpProvider.SetShowHelp(Me.C1PInv.PreviewPane, True)
        Me.C1PInv.PreviewPane.TabIndex = 0
        Me.C1PInv.PreviewPane.ZoomMode = C1.Win.C1Preview.ZoomModeEnum.Custom
        Me.CNetHelpProvider.SetShowHelp(Me.C1PInv, True)
        Me.C1PInv.Size = New System.Drawing.Size(967, 50)
        Me.C1PInv.TabIndex = 12
        Me.C1PInv.Text = "Preview"
        '
        'C1PInv.ToolBars
        '
        '
        'C1PInv.ToolBars.File
        '
        '
        'C1PInv.ToolBars.File.Open
        '
        Me.C1PInv.ToolBars.File.Open.Image = CType(resources.GetObject("C1PInv.ToolBars.File.Open.Image"), System.Drawing.Image)
        Me.C1PInv.ToolBars.File.Open.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.C1PInv.ToolBars.File.Open.Name = "btnFileOpen"
        Me.C1PInv.ToolBars.File.Open.Size = New System.Drawing.Size(32, 22)
        Me.C1PInv.ToolBars.File.Open.Tag = "C1PreviewActionEnum.FileOpen"
        Me.C1PInv.ToolBars.File.Open.ToolTipText = "Open File"
        '
        'C1PInv.ToolBars.File.PageSetup
        '
        Me.C1PInv.ToolBars.File.PageSetup.Image = CType(resources.GetObject("C1PInv.ToolBars.File.PageSetup.Image"), System.Drawing.Image)
        Me.C1PInv.ToolBars.File.PageSetup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.C1PInv.ToolBars.File.PageSetup.Name = "btnPageSetup"
        Me.C1PInv.ToolBars.File.PageSetup.Size = New System.Drawing.Size(23, 22)
        Me.C1PInv.ToolBars.File.PageSetup.Tag = "C1PreviewActionEnum.PageSetup"
        Me.C1PInv.ToolBars.File.PageSetup.ToolTipText = "Page Setup"
        '
        'C1PInv.ToolBars.File.Print
        '
        Me.C1PInv.ToolBars.File.Print.Image = CType(resources.GetObject("C1PInv.ToolBars.File.Print.Image"), System.Drawing.Image)
        Me.C1PInv.ToolBars.File.Print.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.C1PInv.ToolBars.File.Print.Name = "btnPrint"
        Me.C1PInv.ToolBars.File.Print.Size = New System.Drawing.Size(23, 22)
        Me.C1PInv.ToolBars.File.Print.Tag = "C1PreviewActionEnum.Print"
        Me.C1PInv.ToolBars.File.Print.ToolTipText = "Print"
        '
        'C1PInv.ToolBars.File.Reflow
        '
        Me.C1PInv.ToolBars.File.Reflow.Image = CType(resources.GetObject("C1PInv.ToolBars.File.Reflow.Image"), System.Drawing.Image)
        Me.C1PInv.ToolBars.File.Reflow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.C1PInv.ToolBars.File.Reflow.Name = "btnReflow"
        Me.C1PInv.ToolBars.File.Reflow.Size = New System.Drawing.Size(23, 22)
        Me.C1PInv.ToolBars.File.Reflow.Tag = "C1PreviewActionEnum.Reflow"
        Me.C1PInv.ToolBars.File.Reflow.ToolTipText = "Reflow"
        '
        'C1PInv.ToolBars.File.Save
        '
        Me.C1PInv.ToolBars.File.Save.Image = CType(resources.GetObject("C1PInv.ToolBars.File.Save.Image"), System.Drawing.Image)
        Me.C1PInv.ToolBars.File.Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.C1PInv.ToolBars.File.Save.Name = "btnFileSave"
        Me.C1PInv.ToolBars.File.Save.Size = New System.Drawing.Size(23, 22)
        Me.C1PInv.ToolBars.File.Save.Tag = "C1PreviewActionEnum.FileSave"
        Me.C1PInv.ToolBars.File.Save.ToolTipText = "Save File"
        '
        'C1PInv.ToolBars.Navigation
        '
        '
        'C1PInv.ToolBars.Navigation.GoFirst
        '
        Me.C1PInv.ToolBars.Navigation.GoFirst.Image = CType(resources.GetObject("C1PInv.ToolBars.Navigation.GoFirst.Image"), System.Drawing.Image)
        Me.C1PInv.ToolBars.Navigation.GoFirst.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.C1PInv.ToolBars.Navigation.GoFirst.Name = "btnGoFirst"
        Me.C1PInv.ToolBars.Navigation.GoFirst.Size = New System.Drawing.Size(23, 22)
        Me.C1PInv.ToolBars.Navigation.GoFirst.Tag = "C1PreviewActionEnum.GoFirst"
        Me.C1PInv.ToolBars.Navigation.GoFirst.ToolTipText = "Go To First Page"
        '
        'C1PInv.ToolBars.Navigation.GoLast
        '
        Me.C1PInv.ToolBars.Navigation.GoLast.Image = CType(resources.GetObject("C1PInv.ToolBars.Navigation.GoLast.Image"), System.Drawing.Image)
        Me.C1PInv.ToolBars.Navigation.GoLast.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.C1PInv.ToolBars.Navigation.GoLast.Name = "btnGoLast"
        Me.C1PInv.ToolBars.Navigation.GoLast.Size = New System.Drawing.Size(23, 22)
        Me.C1PInv.ToolBars.Navigation.GoLast.Tag = "C1PreviewActionEnum.GoLast"
        Me.C1PInv.ToolBars.Navigation.GoLast.ToolTipText = "Go To Last Page"
        '
        'C1PInv.ToolBars.Navigation.GoNext
        '
        Me.C1PInv.ToolBars.Navigation.GoNext.Image = CType(resources.GetObject("C1PInv.ToolBars.Navigation.GoNext.Image"), System.Drawing.Image)
        Me.C1PInv.ToolBars.Navigation.GoNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.C1PInv.ToolBars.Navigation.GoNext.Name = "btnGoNext"
        Me.C1PInv.ToolBars.Navigation.GoNext.Size = New System.Drawing.Size(23, 22)
        Me.C1PInv.ToolBars.Navigation.GoNext.Tag = "C1PreviewActionEnum.GoNext"
        Me.C1PInv.ToolBars.Navigation.GoNext.ToolTipText = "Go To Next Page"
        '
        'C1PInv.ToolBars.Navigation.GoPrev
        '
        Me.C1PInv.ToolBars.Navigation.GoPrev.Image = CType(resources.GetObject("C1PInv.ToolBars.Navigation.GoPrev.Image"), System.Drawing.Image)
        Me.C1PInv.ToolBars.Navigation.GoPrev.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.C1PInv.ToolBars.Navigation.GoPrev.Name = "btnGoPrev"
        Me.C1PInv.ToolBars.Navigation.GoPrev.Size = New System.Drawing.Size(23, 22)
        Me.C1PInv.ToolBars.Navigation.GoPrev.Tag = "C1PreviewActionEnum.GoPrev"
        Me.C1PInv.ToolBars.Navigation.GoPrev.ToolTipText = "Go To Previous Page"
        '
        'C1PInv.ToolBars.Navigation.HistoryNext
        '
        Me.C1PInv.ToolBars.Navigation.HistoryNext.Image = CType(resources.GetObject("C1PInv.ToolBars.Navigation.HistoryNext.Image"), System.Drawing.Image)
        Me.C1PInv.ToolBars.Navigation.HistoryNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.C1PInv.ToolBars.Navigation.HistoryNext.Name = "btnHistoryNext"
        Me.C1PInv.ToolBars.Navigation.HistoryNext.Size = New System.Drawing.Size(32, 22)
        Me.C1PInv.ToolBars.Navigation.HistoryNext.Tag = "C1PreviewActionEnum.HistoryNext"
        Me.C1PInv.ToolBars.Navigation.HistoryNext.ToolTipText = "Next View"
        '
        'C1PInv.ToolBars.Navigation.HistoryPrev
        '
        Me.C1PInv.ToolBars.Navigation.HistoryPrev.Image = CType(resources.GetObject("C1PInv.ToolBars.Navigation.HistoryPrev.Image"), System.Drawing.Image)
        Me.C1PInv.ToolBars.Navigation.HistoryPrev.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.C1PInv.ToolBars.Navigation.HistoryPrev.Name = "btnHistoryPrev"
        Me.C1PInv.ToolBars.Navigation.HistoryPrev.Size = New System.Drawing.Size(32, 22)
        Me.C1PInv.ToolBars.Navigation.HistoryPrev.Tag = "C1PreviewActionEnum.HistoryPrev"
        Me.C1PInv.ToolBars.Navigation.HistoryPrev.ToolTipText = "Previous View"
        Me.C1PInv.ToolBars.Navigation.ToolTipPageNo = Nothing
        '
        'C1PInv.ToolBars.Page
        '
        '
        'C1PInv.ToolBars.Page.Continuous
        '
        Me.C1PInv.ToolBars.Page.Continuous.Image = CType(resources.GetObject("C1PInv.ToolBars.Page.Continuous.Image"), System.Drawing.Image)
        Me.C1PInv.ToolBars.Page.Continuous.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.C1PInv.ToolBars.Page.Continuous.Name = "btnPageContinuous"
        Me.C1PInv.ToolBars.Page.Continuous.Size = New System.Drawing.Size(23, 22)
        Me.C1PInv.ToolBars.Page.Continuous.Tag = "C1PreviewActionEnum.PageContinuous"
        Me.C1PInv.ToolBars.Page.Continuous.ToolTipText = "Continuous View"
        '
        'C1PInv.ToolBars.Page.Facing
        '
        Me.C1PInv.ToolBars.Page.Facing.Image = CType(resources.GetObject("C1PInv.ToolBars.Page.Facing.Image"), System.Drawing.Image)
        Me.C1PInv.ToolBars.Page.Facing.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.C1PInv.ToolBars.Page.Facing.Name = "btnPageFacing"
        Me.C1PInv.ToolBars.Page.Facing.Size = New System.Drawing.Size(23, 22)
        Me.C1PInv.ToolBars.Page.Facing.Tag = "C1PreviewActionEnum.PageFacing"
        Me.C1PInv.ToolBars.Page.Facing.ToolTipText = "Pages Facing View"
        '
        'C1PInv.ToolBars.Page.FacingContinuous
        '
        Me.C1PInv.ToolBars.Page.FacingContinuous.Image = CType(resources.GetObject("C1PInv.ToolBars.Page.FacingContinuous.Image"), System.Drawing.Image)
        Me.C1PInv.ToolBars.Page.FacingContinuous.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.C1PInv.ToolBars.Page.FacingContinuous.Name = "btnPageFacingContinuous"
        Me.C1PInv.ToolBars.Page.FacingContinuous.Size = New System.Drawing.Size(23, 22)
        Me.C1PInv.ToolBars.Page.FacingContinuous.Tag = "C1PreviewActionEnum.PageFacingContinuous"
        Me.C1PInv.ToolBars.Page.FacingContinuous.ToolTipText = "Pages Facing Continuous View"
        '
        'C1PInv.ToolBars.Page.Single
        '
        Me.C1PInv.ToolBars.Page.Single.Image = CType(resources.GetObject("C1PInv.ToolBars.Page.Single.Image"), System.Drawing.Image)
        Me.C1PInv.ToolBars.Page.Single.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.C1PInv.ToolBars.Page.Single.Name = "btnPageSingle"
        Me.C1PInv.ToolBars.Page.Single.Size = New System.Drawing.Size(23, 22)
        Me.C1PInv.ToolBars.Page.Single.Tag = "C1PreviewActionEnum.PageSingle"
        Me.C1PInv.ToolBars.Page.Single.ToolTipText = "Single Page View"
        '
        'C1PInv.ToolBars.Text
        '
        '
        'C1PInv.ToolBars.Text.Find
        '
        Me.C1PInv.ToolBars.Text.Find.Image = CType(resources.GetObject("C1PInv.ToolBars.Text.Find.Image"), System.Drawing.Image)
        Me.C1PInv.ToolBars.Text.Find.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.C1PInv.ToolBars.Text.Find.Name = "btnFind"
        Me.C1PInv.ToolBars.Text.Find.Size = New System.Drawing.Size(23, 22)
        Me.C1PInv.ToolBars.Text.Find.Tag = "C1PreviewActionEnum.Find"
        Me.C1PInv.ToolBars.Text.Find.ToolTipText = "Find Text"
        '
        'C1PInv.ToolBars.Text.Hand
        '
        Me.C1PInv.ToolBars.Text.Hand.Image = CType(resources.GetObject("C1PInv.ToolBars.Text.Hand.Image"), System.Drawing.Image)
        Me.C1PInv.ToolBars.Text.Hand.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.C1PInv.ToolBars.Text.Hand.Name = "btnHandTool"
        Me.C1PInv.ToolBars.Text.Hand.Size = New System.Drawing.Size(23, 22)
        Me.C1PInv.ToolBars.Text.Hand.Tag = "C1PreviewActionEnum.HandTool"
        Me.C1PInv.ToolBars.Text.Hand.ToolTipText = "Hand Tool"
        '
        'C1PInv.ToolBars.Text.SelectText
        '
        Me.C1PInv.ToolBars.Text.SelectText.Image = CType(resources.GetObject("C1PInv.ToolBars.Text.SelectText.Image"), System.Drawing.Image)
        Me.C1PInv.ToolBars.Text.SelectText.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.C1PInv.ToolBars.Text.SelectText.Name = "btnSelectTextTool"
        Me.C1PInv.ToolBars.Text.SelectText.Size = New System.Drawing.Size(23, 22)
        Me.C1PInv.ToolBars.Text.SelectText.Tag = "C1PreviewActionEnum.SelectTextTool"
        Me.C1PInv.ToolBars.Text.SelectText.ToolTipText = "Text Select Tool"
        '
        'C1PInv.ToolBars.Zoom
        '
        Me.C1PInv.ToolBars.Zoom.ToolTipZoomFactor = Nothing
        '
        'C1PInv.ToolBars.Zoom.ZoomIn
        '
        Me.C1PInv.ToolBars.Zoom.ZoomIn.Image = CType(resources.GetObject("C1PInv.ToolBars.Zoom.ZoomIn.Image"), System.Drawing.Image)
        Me.C1PInv.ToolBars.Zoom.ZoomIn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.C1PInv.ToolBars.Zoom.ZoomIn.Name = "btnZoomIn"
        Me.C1PInv.ToolBars.Zoom.ZoomIn.Size = New System.Drawing.Size(23, 22)
        Me.C1PInv.ToolBars.Zoom.ZoomIn.Tag = "C1PreviewActionEnum.ZoomIn"
        Me.C1PInv.ToolBars.Zoom.ZoomIn.ToolTipText = "Zoom In"
        '
        'C1PInv.ToolBars.Zoom.ZoomOut
        '
        Me.C1PInv.ToolBars.Zoom.ZoomOut.Image = CType(resources.GetObject("C1PInv.ToolBars.Zoom.ZoomOut.Image"), System.Drawing.Image)
        Me.C1PInv.ToolBars.Zoom.ZoomOut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.C1PInv.ToolBars.Zoom.ZoomOut.Name = "btnZoomOut"
        Me.C1PInv.ToolBars.Zoom.ZoomOut.Size = New System.Drawing.Size(23, 22)
        Me.C1PInv.ToolBars.Zoom.ZoomOut.Tag = "C1PreviewActionEnum.ZoomOut"
        Me.C1PInv.ToolBars.Zoom.ZoomOut.ToolTipText = "Zoom Out"
        '
        'C1PInv.ToolBars.Zoom.ZoomTool
        '
        Me.C1PInv.ToolBars.Zoom.ZoomTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.C1PInv.ToolBars.Zoom.ZoomInTool, Me.C1PInv.ToolBars.Zoom.ZoomOutTool})
        Me.C1PInv.ToolBars.Zoom.ZoomTool.Image = CType(resources.GetObject("C1PInv.ToolBars.Zoom.ZoomTool.Image"), System.Drawing.Image)
        Me.C1PInv.ToolBars.Zoom.ZoomTool.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.C1PInv.ToolBars.Zoom.ZoomTool.Name = "btnZoomTool"
        Me.C1PInv.ToolBars.Zoom.ZoomTool.Size = New System.Drawing.Size(32, 22)
        Me.C1PInv.ToolBars.Zoom.ZoomTool.Tag = "C1PreviewActionEnum.ZoomInTool"
        Me.C1PInv.ToolBars.Zoom.ZoomTool.ToolTipText = "Zoom In Tool"
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnExit, "GenInv_Form_PreviewNew.htm#PreviewNew_btnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.Location = New System.Drawing.Point(837, 0)
        Me.btnExit.Name = "btnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(109, 24)
        Me.btnExit.TabIndex = 13
        Me.btnExit.Text = "&Close Preview"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "GenInv.chm"
        '
        'PreviewNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(967, 80)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.C1PInv)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.CNetHelpProvider.SetHelpKeyword(Me, "GenInv_Form_PreviewNew.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PreviewNew"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Preview"
        CType(Me.C1PInv.PreviewPane, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1PInv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1PInv.ResumeLayout(False)
        Me.C1PInv.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents C1PInv As C1.Win.C1Preview.C1PrintPreviewControl
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
End Class
