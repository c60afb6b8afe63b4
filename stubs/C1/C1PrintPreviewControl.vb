' Stands in for the ComponentOne preview control (C1.Win.C1Preview.C1PrintPreviewControl): a tool
' bar and a pane showing the pages of a C1PrintDocument one under the other. The bar holds what
' works: print (asks for a printer and prints the pages), zoom in/out (and its menu) and first/last
' page; the other buttons are members for the designer code only.
Imports System.ComponentModel
Imports C1.C1Preview

Namespace C1.Win.C1Preview
    ''' <summary>
    ''' Every page is drawn once into its own bitmap and PictureBox, stacked with 10-pixel gaps. A
    ''' new Document or each zoom step of 1.25 disposes them all and draws the whole document again.
    ''' The control keeps no current page, so first and last page only scroll the pane.
    ''' </summary>
    Public Enum ImageSetEnum
        Classic
        XP
        Office2003
        Office2007
        Office2010
    End Enum

    Public Enum ZoomModeEnum
        Custom
        ActualSize
        PageWidth
        WholePage
    End Enum

    Public Class C1PreviewPane
        Inherits Panel
        Implements ISupportInitialize

        Public Property IntegrateExternalTools As Boolean
        ''' <summary>
        ''' This is stored but never read. The pane always draws at the control's own zoom, which
        ''' starts at 0.75, whereas the C1 pane fits the page for WholePage or PageWidth.
        ''' </summary>
        Public Property ZoomMode As ZoomModeEnum

        Public Sub New()
            AutoScroll = True
            BackColor = Color.Gray
            Dock = DockStyle.Fill
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class FileTools
        Public ReadOnly Property Open As New ToolStripButton("Open")
        Public ReadOnly Property PageSetup As New ToolStripButton("Page Setup")
        Public ReadOnly Property Print As New ToolStripButton("Print")
        Public ReadOnly Property Reflow As New ToolStripButton("Reflow")
        Public ReadOnly Property Save As New ToolStripButton("Save")
    End Class

    Public Class NavigationTools
        Public ReadOnly Property GoFirst As New ToolStripButton("|<")
        Public ReadOnly Property GoPrev As New ToolStripButton("<")
        Public ReadOnly Property GoNext As New ToolStripButton(">")
        Public ReadOnly Property GoLast As New ToolStripButton(">|")
        Public ReadOnly Property HistoryPrev As New ToolStripButton("Back")
        Public ReadOnly Property HistoryNext As New ToolStripButton("Forward")
        Public Property ToolTipPageNo As String
    End Class

    Public Class PageTools
        Public ReadOnly Property [Single] As New ToolStripButton("Single")
        Public ReadOnly Property Continuous As New ToolStripButton("Continuous")
        Public ReadOnly Property Facing As New ToolStripButton("Facing")
        Public ReadOnly Property FacingContinuous As New ToolStripButton("Facing Continuous")
    End Class

    Public Class TextTools
        Public ReadOnly Property Hand As New ToolStripButton("Hand")
        Public ReadOnly Property SelectText As New ToolStripButton("Select")
        Public ReadOnly Property Find As New ToolStripButton("Find")
    End Class

    Public Class ZoomTools
        Public ReadOnly Property ZoomIn As New ToolStripButton("+")
        Public ReadOnly Property ZoomOut As New ToolStripButton("-")
        Public ReadOnly Property ZoomTool As New ToolStripSplitButton("Zoom")
        Public ReadOnly Property ZoomInTool As New ToolStripMenuItem("Zoom In")
        Public ReadOnly Property ZoomOutTool As New ToolStripMenuItem("Zoom Out")
        Public Property ToolTipZoomFactor As String
    End Class

    Public Class PreviewToolBars
        Public ReadOnly Property File As New FileTools
        Public ReadOnly Property Navigation As New NavigationTools
        Public ReadOnly Property Page As New PageTools
        Public ReadOnly Property Text As New TextTools
        Public ReadOnly Property Zoom As New ZoomTools
    End Class

    Public Class C1PrintPreviewControl
        Inherits Panel
        Implements ISupportInitialize

        Public ReadOnly Property PreviewPane As New C1PreviewPane
        Public ReadOnly Property ToolBars As New PreviewToolBars
        Public Property ImageSet As ImageSetEnum
        Private Doc As C1PrintDocument
        Private Zoom As Double = 0.75

        Public Sub New()
            Dim strip As New ToolStrip With {.Dock = DockStyle.Top}
            With ToolBars
                strip.Items.AddRange(New ToolStripItem() {.File.Print, .Navigation.GoFirst, .Navigation.GoLast, .Zoom.ZoomIn, .Zoom.ZoomOut, .Zoom.ZoomTool})
                AddHandler .File.Print.Click, AddressOf PrintPages
                AddHandler .Zoom.ZoomIn.Click, Sub() ShowPages(Zoom * 1.25)
                AddHandler .Zoom.ZoomInTool.Click, Sub() ShowPages(Zoom * 1.25)
                AddHandler .Zoom.ZoomOut.Click, Sub() ShowPages(Zoom / 1.25)
                AddHandler .Zoom.ZoomOutTool.Click, Sub() ShowPages(Zoom / 1.25)
                AddHandler .Navigation.GoFirst.Click, Sub() PreviewPane.AutoScrollPosition = Point.Empty
                AddHandler .Navigation.GoLast.Click, Sub() PreviewPane.AutoScrollPosition = New Point(0, PreviewPane.DisplayRectangle.Height)
            End With
            Controls.Add(PreviewPane)
            Controls.Add(strip)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ' The C1PrintDocument shown; the control does not own it.
        Public Property Document As Object
            Get
                Return Doc
            End Get
            Set(value As Object)
                ' Only a C1PrintDocument is shown, and any other value leaves the pane empty. The
                ' C1 control also previews other documents, such as a C1Report.
                Doc = TryCast(value, C1PrintDocument)
                ShowPages(Zoom)
            End Set
        End Property

        ' One picture a page, at Zoom times 96 dots an inch.
        Private Sub ShowPages(z As Double)
            Zoom = z
            For Each c As Control In PreviewPane.Controls.Cast(Of Control).ToList()
                c.Dispose()
            Next
            If Doc Is Nothing Then Return
            Dim top = 10
            For Each p In Doc.Pages
                Dim bmp As New Bitmap(CInt(p.W * 96 * z), CInt(p.H * 96 * z))
                bmp.SetResolution(CSng(96 * z), CSng(96 * z))
                Using g = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    p.Draw(g)
                End Using
                PreviewPane.Controls.Add(New PictureBox With {.Image = bmp, .Size = bmp.Size, .Location = New Point(10, top)})
                top += bmp.Height + 10
            Next
        End Sub

        Private Sub PrintPages(sender As Object, e As EventArgs)
            If Doc Is Nothing Then Return
            Using pd = Doc.MakePrintDocument(), dlg As New PrintDialog With {.Document = pd, .UseEXDialog = True}
                If dlg.ShowDialog(FindForm()) = DialogResult.OK Then pd.Print()
            End Using
        End Sub
    End Class
End Namespace
