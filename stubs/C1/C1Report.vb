' Stands in for the ComponentOne report component (C1.C1Report.C1Report): it loads one report of a
' layout file in the stand-in's own plain XML (see ENV.XML beside the program):
'   <Reports><Report Name="..." Width="twips" Height="twips"><Field Name="..." Left Top Width Height
'   (twips) Text FontName FontSize Bold Italic Underline /></Report></Reports>
' and its Document prints the fields (text or picture) at their places on a page of the report's size.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Xml.Linq

Namespace C1.C1Report
    ' A field's font, changed member by member.
    Public Class FieldFont
        Public Property Name As String = "Arial"
        Public Property Size As Single = 10
        Public Property Bold As Boolean
        Public Property Italic As Boolean
        Public Property Underline As Boolean
    End Class

    Public Class Field
        Public Property Text As String = ""
        ' An Image, or anything else (such as " ") for no picture.
        Public Property Picture As Object
        Public Property ForeColor As Color = Color.Black
        Public Property Left As Double
        Public Property Top As Double
        Public Property Width As Double
        Public Property Height As Double
        Public ReadOnly Property Font As New FieldFont
    End Class

    Public Class ReportFields
        Friend ReadOnly Items As New Dictionary(Of String, Field)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(name As String) As Field
            Get
                Return Items(name)
            End Get
        End Property
    End Class

    Public Class C1Report
        Inherits Component
        Implements ISupportInitialize

        ' The designer's definition (from resources); the layouts come from Load.
        Public Property ReportDefinition As String
        Public Property ReportName As String
        Public ReadOnly Property Fields As New ReportFields
        Public ReadOnly Property Document As New PrintDocument

        Public Sub New()
            AddHandler Document.PrintPage, AddressOf PrintFields
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private Shared Function Twips(e As XElement, name As String) As Double
            Return If(e.Attribute(name) Is Nothing, 0, CDbl(Val(e.Attribute(name).Value)))
        End Function

        Public Sub Load(fileName As String, reportName As String)
            Dim doc As XDocument
            Using s = IO.File.OpenRead(fileName.Replace("\"c, IO.Path.DirectorySeparatorChar))
                doc = XDocument.Load(s)
            End Using
            Dim rep = doc.Root.Elements("Report").First(Function(r) String.Equals(r.Attribute("Name")?.Value, reportName, StringComparison.OrdinalIgnoreCase))
            Me.ReportName = reportName
            Fields.Items.Clear()
            For Each f In rep.Elements("Field")
                Dim fld As New Field With {.Left = Twips(f, "Left"), .Top = Twips(f, "Top"), .Width = Twips(f, "Width"), .Height = Twips(f, "Height"),
                    .Text = If(f.Attribute("Text")?.Value, "")}
                With fld.Font
                    .Name = If(f.Attribute("FontName")?.Value, .Name)
                    .Size = If(f.Attribute("FontSize") Is Nothing, .Size, CSng(Val(f.Attribute("FontSize").Value)))
                    .Bold = f.Attribute("Bold")?.Value = "1"
                    .Italic = f.Attribute("Italic")?.Value = "1"
                    .Underline = f.Attribute("Underline")?.Value = "1"
                End With
                Fields.Items(f.Attribute("Name").Value) = fld
            Next
            Dim w = Twips(rep, "Width"), h = Twips(rep, "Height")
            Document.DefaultPageSettings.Landscape = False
            Document.DefaultPageSettings.PaperSize = New PaperSize(reportName, CInt(w / 14.4), CInt(h / 14.4))
            Document.DefaultPageSettings.Margins = New Margins(0, 0, 0, 0)
        End Sub

        Private Sub PrintFields(sender As Object, e As PrintPageEventArgs)
            Dim g = e.Graphics
            ' In points, with fonts sized in them: a printer places text in points whatever the page
            ' unit, and a font given in points prints a third too large.
            g.PageUnit = GraphicsUnit.Point
            Dim k = 1 / 20
            For Each f In Fields.Items.Values
                Dim box As New RectangleF(CSng(f.Left * k), CSng(f.Top * k), CSng(f.Width * k), CSng(f.Height * k))
                Dim img = TryCast(f.Picture, Image)
                If img IsNot Nothing Then
                    Dim z = Math.Min(box.Width / img.Width, box.Height / img.Height)
                    g.DrawImage(img, box.X, box.Y, CSng(img.Width * z), CSng(img.Height * z))
                ElseIf f.Text <> "" Then
                    Dim st = If(f.Font.Bold, FontStyle.Bold, 0) Or If(f.Font.Italic, FontStyle.Italic, 0) Or If(f.Font.Underline, FontStyle.Underline, 0)
                    Using fnt As New System.Drawing.Font(f.Font.Name, f.Font.Size, CType(st, FontStyle), GraphicsUnit.World), b As New SolidBrush(f.ForeColor)
                        g.DrawString(f.Text, fnt, b, box)
                    End Using
                End If
            Next
        End Sub
    End Class
End Namespace
