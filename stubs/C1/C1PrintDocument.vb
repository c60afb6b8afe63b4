' Stands in for the ComponentOne print document (C1.C1Preview.C1PrintDocument): it lays the
' render objects of its body (or those rendered between StartDoc and EndDoc) out on pages, with the
' page header and footer that were current when each object was added, repeats table header rows
' on each page, fills in [PageNo]/[PageCount], and draws the pages on a Graphics or into a PDF.
' Tables wider than the page are narrowed to fit.
Imports System.ComponentModel
Imports System.Drawing.Printing

Namespace C1.C1Preview
    Public Class DocumentInfo
        Public Property Creator As String
    End Class

    Public Class C1PageSettings
        Public Property LeftMargin As Unit
        Public Property RightMargin As Unit
        Public Property TopMargin As Unit
        Public Property BottomMargin As Unit
        Public Property Landscape As Boolean

        Public Sub New()
        End Sub

        ' The designer's form: only the margins and the orientation are kept.
        Public Sub New(landscape As Boolean, paper As PaperKind, color As Boolean, left As String, top As String, right As String, bottom As String,
                       source As PaperSourceKind, copies As Integer, printer As Object, resolution As PrinterResolutionKind, x As Integer, y As Integer)
            Me.Landscape = landscape : LeftMargin = left : TopMargin = top : RightMargin = right : BottomMargin = bottom
        End Sub
    End Class

    Public Class PageLayout
        Public Property PageHeader As RenderObject
        Public Property PageFooter As RenderObject
        Public Property PageSettings As New C1PageSettings
    End Class

    Public Class PageLayouts
        Public ReadOnly Property [Default] As New PageLayout
    End Class

    Public Class RenderObjects
        Private ReadOnly Doc As C1PrintDocument

        Friend Sub New(doc As C1PrintDocument)
            Me.Doc = doc
        End Sub

        Public Sub Add(obj As RenderObject)
            Doc.AddItem(New PgItem With {.Obj = obj})
        End Sub
    End Class

    Public Class DocumentBody
        Public ReadOnly Property Children As RenderObjects

        Friend Sub New(doc As C1PrintDocument)
            Children = New RenderObjects(doc)
        End Sub
    End Class

    ' One thing to lay out: a flowing object, or (Direct) an object or a text at a fixed place.
    Friend Class PgItem
        Friend Obj As RenderObject
        Friend Header, Footer As RenderObject
        Friend Direct As Boolean
        Friend X, Y, W As Double
        Friend Text As String
        Friend TextStyle As Style
    End Class

    Public Class C1PrintDocument
        Inherits Component
        Implements ISupportInitialize

        Public ReadOnly Property DocumentInfo As New DocumentInfo
        Public ReadOnly Property PageLayouts As New PageLayouts
        Public Property PageLayout As New PageLayout
        Public ReadOnly Property Style As New Style
        Public ReadOnly Property Body As DocumentBody
        Public Property AllowNonReflowableDocs As Boolean
        Public Property TagsInputDialogClass As Object

        Private ReadOnly Items As New List(Of PgItem)
        Private LaidOut As List(Of PgPage)

        Public Sub New()
            Body = New DocumentBody(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Friend Sub AddItem(it As PgItem)
            it.Header = PageLayout.PageHeader : it.Footer = PageLayout.PageFooter
            Items.Add(it)
            LaidOut = Nothing
        End Sub

        Public Sub Clear()
            Items.Clear()
            LaidOut = Nothing
        End Sub

        Public Sub Generate()
            LaidOut = New PgLayout(Me).Run(Items)
        End Sub

        Public Sub StartDoc()
            Clear()
        End Sub

        Public Sub EndDoc()
            Generate()
        End Sub

        Public Sub RenderBlock(obj As RenderObject)
            Body.Children.Add(obj)
        End Sub

        Public Sub RenderDirect(x As Unit, y As Unit, obj As RenderObject)
            AddItem(New PgItem With {.Obj = obj, .Direct = True, .X = x.Inches, .Y = y.Inches})
        End Sub

        Public Sub RenderDirectText(x As Unit, y As Unit, text As String, width As Unit, height As Unit, style As Style)
            AddItem(New PgItem With {.Text = text, .Direct = True, .X = x.Inches, .Y = y.Inches, .W = width.Inches, .TextStyle = style.Clone()})
        End Sub

        ' Writes the pages as a PDF (the only format the program exports).
        Public Sub Export(fileName As String, showProgress As Boolean)
            PdfWriter.Write(fileName.Replace("\"c, IO.Path.DirectorySeparatorChar), Pages)
        End Sub

        Friend ReadOnly Property Pages As List(Of PgPage)
            Get
                If LaidOut Is Nothing Then LaidOut = New PgLayout(Me).Run(Items)
                Return LaidOut
            End Get
        End Property

        ' A PrintDocument that prints the pages.
        Friend Function MakePrintDocument() As PrintDocument
            Dim pd As New PrintDocument With {.DocumentName = "C1PrintDocument"}
            Dim n = 0
            ' The paper is the page's size (in hundredths of an inch), whatever the printer's default.
            If Pages.Count > 0 Then pd.DefaultPageSettings.PaperSize = New PaperSize("Page", CInt(Pages(0).W * 100), CInt(Pages(0).H * 100))
            AddHandler pd.BeginPrint, Sub() n = 0
            AddHandler pd.PrintPage,
                Sub(s, e)
                    If n < Pages.Count Then Pages(n).Draw(e.Graphics, True)
                    n += 1
                    e.HasMorePages = n < Pages.Count
                End Sub
            Return pd
        End Function
    End Class
End Namespace
