' Stands in for ComponentOne C1Sizer (C1.Win.C1Sizer.C1SizerLight): when the form is resized, its
' controls are scaled in position, size and font from the layout the form had when it loaded.
Imports System.ComponentModel

Namespace C1.Win.C1Sizer
    Public Class C1SizerLight
        Inherits Component
        Implements ISupportInitialize

        Private frm As Form
        Private baseSize As Size
        Private busy As Boolean
        Private ReadOnly bounds As New Dictionary(Of Control, Rectangle)
        Private ReadOnly fonts As New Dictionary(Of Control, Font)

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub SetAutoResize(form As Form, value As Boolean)
            If value Then AddHandler form.Load, AddressOf Start
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ' The layout the form has when it loads (after its own scaling to the screen font) is the base.
        Private Sub Start(sender As Object, e As EventArgs)
            frm = CType(sender, Form)
            baseSize = frm.ClientSize
            Record(frm)
            AddHandler frm.Resize, AddressOf Rescale
        End Sub

        Private Sub Record(parent As Control)
            For Each c As Control In parent.Controls
                If c.Dock <> DockStyle.None Then Continue For
                bounds(c) = c.Bounds
                fonts(c) = c.Font
                If TypeOf c Is GroupBox OrElse TypeOf c Is Panel Then Record(c)
            Next
        End Sub

        Private Sub Rescale(sender As Object, e As EventArgs)
            Dim cs = frm.ClientSize
            If busy OrElse cs.Width = 0 OrElse cs.Height = 0 OrElse baseSize.Width = 0 OrElse baseSize.Height = 0 Then Return
            busy = True
            Dim sx = cs.Width / baseSize.Width, sy = cs.Height / baseSize.Height, sf = CSng(Math.Min(sx, sy))
            frm.SuspendLayout()
            For Each kv In fonts
                Dim f = kv.Value
                If kv.Key.Font.Size <> f.Size * sf Then kv.Key.Font = New Font(f.FontFamily, f.Size * sf, f.Style, f.Unit, f.GdiCharSet)
            Next
            For Each kv In bounds
                Dim r = kv.Value
                kv.Key.SetBounds(CInt(r.X * sx), CInt(r.Y * sy), CInt(r.Width * sx), CInt(r.Height * sy))
            Next
            frm.ResumeLayout()
            busy = False
        End Sub
    End Class
End Namespace
