' Stands in for the object model of the ComponentOne print engine (C1.C1Preview): units, line
' definitions, styles and the render objects (tables, images, paragraphs, rich text) that the
' reports build. C1PrintDocument.vb lays them out on pages.
Imports System.Globalization

Namespace C1.C1Preview
    Public Enum AlignHorzEnum
        Left = 0
        Center = 1
        Right = 2
        Near = 0
        Far = 2
    End Enum

    Public Enum AlignVertEnum
        Top
        Center
        Bottom
    End Enum

    ' Auto and RequestedAbsolute size a column without a width to its content; the others share
    ' what the fixed columns leave.
    Public Enum TableSizingModeEnum
        Auto
        Fixed
        Star
        Stretch
        Manual
        RequestedAbsolute
    End Enum

    Public Enum TableHeaderEnum
        None
        Page
    End Enum

    Public Enum BreakEnum
        None
        Page
    End Enum

    Public Enum PageBreakBehaviorEnum
        Auto
        MustBreak
    End Enum

    Public Enum PageNumberingChangeModeEnum
        SetValue
        RestartPage
        [Set]
    End Enum

    ' A length; a Double means inches. A Unit never given (Nothing) is distinct from zero.
    Public Structure Unit
        Friend ReadOnly Inches As Double
        Friend ReadOnly Given As Boolean
        Friend ReadOnly IsAuto As Boolean

        Private Sub New(inch As Double, auto As Boolean)
            Inches = inch : Given = True : IsAuto = auto
        End Sub

        Public Shared ReadOnly Property Auto As Unit
            Get
                Return New Unit(0, True)
            End Get
        End Property

        Public Shared Widening Operator CType(inch As Double) As Unit
            Return New Unit(inch, False)
        End Operator

        Public Shared Widening Operator CType(s As String) As Unit
            s = s.Trim.ToLowerInvariant
            If s = "auto" Then Return Auto
            Dim perInch = 1.0
            ' Only auto and the suffixes in, mm, cm and pt are read here; other forms the real
            ' Unit accepts, such as percentages, make Double.Parse throw.
            For Each u In {"in|1", "mm|25.4", "cm|2.54", "pt|72"}
                Dim p = u.Split("|"c)
                If s.EndsWith(p(0)) Then s = s.Substring(0, s.Length - 2) : perInch = Double.Parse(p(1), CultureInfo.InvariantCulture)
            Next
            Return New Unit(Double.Parse(s, CultureInfo.InvariantCulture) / perInch, False)
        End Operator
    End Structure

    Public Class LineDef
        Friend ReadOnly Width As Unit
        Friend ReadOnly Color As Color

        Public Sub New(width As Unit, color As Color)
            Me.Width = width : Me.Color = color
        End Sub

        Public Shared ReadOnly [Default] As New LineDef("0.5pt", Color.Black)
    End Class

    Public Class PageNumberingChange
        Friend ReadOnly Value As Integer

        Public Sub New(mode As PageNumberingChangeModeEnum, value As Integer)
            Me.Value = value
        End Sub
    End Class

    Public Class Offsets
        Public Property Left As Unit
        Public Property Right As Unit
        Public Property Top As Unit
        Public Property Bottom As Unit

        Public WriteOnly Property All As Unit
            Set(value As Unit)
                Left = value : Right = value : Top = value : Bottom = value
            End Set
        End Property
    End Class

    Public Class Borders
        Public Property Left As LineDef
        Public Property Right As LineDef
        Public Property Top As LineDef
        Public Property Bottom As LineDef

        Public WriteOnly Property All As LineDef
            Set(value As LineDef)
                Left = value : Right = value : Top = value : Bottom = value
            End Set
        End Property
    End Class

    Public Class GridLines
        Public Property Horz As LineDef
        Public Property Vert As LineDef

        Public WriteOnly Property All As LineDef
            Set(value As LineDef)
                Horz = value : Vert = value
            End Set
        End Property
    End Class

    ' Unset members are Nothing; a value is looked up along the style chain of the object drawn.
    Public Class Style
        Friend Parent As Style
        Public Property FontName As String
        Public Property FontSize As Single?
        Public Property FontBold As Boolean?
        Public Property FontItalic As Boolean?
        Public Property FontUnderline As Boolean?
        Public Property TextColor As Color?
        Public Property BackColor As Color?
        Public Property TextAlignHorz As AlignHorzEnum?
        Public Property TextAlignVert As AlignVertEnum?
        Public Property WordWrap As Boolean?
        ' Percent of the normal line height.
        Public Property LineSpacing As Double?
        Public Property MeasureTrailingSpaces As Boolean
        Public ReadOnly Property Borders As New Borders
        Public ReadOnly Property GridLines As New GridLines
        Public ReadOnly Property Spacing As New Offsets
        Public ReadOnly Property Padding As New Offsets
        Public ReadOnly Property Children As New StyleChildren(Me)

        Public WriteOnly Property Font As Font
            Set(value As Font)
                FontName = If(value.OriginalFontName, value.Name) : FontSize = value.SizeInPoints : FontBold = value.Bold
                FontItalic = value.Italic : FontUnderline = value.Underline
            End Set
        End Property

        Friend Function Clone() As Style
            Dim s = DirectCast(MemberwiseClone(), Style)
            s.Parent = Nothing
            Return s
        End Function

        ' The first value set along the chain (each style before its parents).
        Friend Shared Function Find(Of T)(chain As IEnumerable(Of Style), pick As Func(Of Style, T)) As T
            For Each s In chain
                Do While s IsNot Nothing
                    Dim v = pick(s)
                    If v IsNot Nothing Then Return v
                    s = s.Parent
                Loop
            Next
            Return Nothing
        End Function
    End Class

    Public Class StyleChildren
        Private ReadOnly Owner As Style

        Friend Sub New(owner As Style)
            Me.Owner = owner
        End Sub

        Public Function Add() As Style
            Return New Style With {.Parent = Owner}
        End Function
    End Class

    Public MustInherit Class RenderObject
        Public ReadOnly Property Style As New Style
        Public Property BreakBefore As BreakEnum
        Public Property PageNumberingChange As PageNumberingChange
        Public Property Width As Unit
        Public Property Height As Unit
    End Class

    Public Class TableVector
        Public ReadOnly Property Style As New Style
        Public ReadOnly Property CellStyle As New Style
        Public Property SizingMode As TableSizingModeEnum?
    End Class

    Public Class TableCol
        Inherits TableVector
        Public Property Width As Unit
    End Class

    Public Class TableRow
        Inherits TableVector
        Public Property PageBreakBehavior As PageBreakBehaviorEnum
    End Class

    Public Class TableCell
        Public Property Text As String = ""
        Public Property SpanCols As Integer = 1
        Public Property SpanRows As Integer = 1
        Public ReadOnly Property Style As New Style
        Public ReadOnly Property CellStyle As New Style
        Public Property RenderObject As RenderObject
    End Class

    Public Class TableVectorGroup
        Friend Start, Count As Integer
        Public Property Header As TableHeaderEnum
        Public Property PageHeader As Boolean
    End Class

    ' Rows and columns come into being when they are first touched.
    Public Class TableVectors(Of T As {TableVector, New})
        Friend ReadOnly Items As New List(Of T)

        Default Public ReadOnly Property Item(index As Integer) As T
            Get
                Do While Items.Count <= index
                    Items.Add(New T)
                Loop
                Return Items(index)
            End Get
        End Property
    End Class

    Public Class TableCells
        Friend ReadOnly Items As New Dictionary(Of Point, TableCell)
        Friend RowCount, ColCount As Integer

        Default Public ReadOnly Property Item(row As Integer, col As Integer) As TableCell
            Get
                Dim c As TableCell = Nothing
                If Not Items.TryGetValue(New Point(col, row), c) Then
                    c = New TableCell
                    Items(New Point(col, row)) = c
                    RowCount = Math.Max(RowCount, row + 1) : ColCount = Math.Max(ColCount, col + 1)
                End If
                Return c
            End Get
        End Property
    End Class

    Public Class TableRowGroups
        Friend ReadOnly Items As New List(Of TableVectorGroup)

        Default Public ReadOnly Property Item(start As Integer, count As Integer) As TableVectorGroup
            Get
                Dim g = Items.Find(Function(x) x.Start = start AndAlso x.Count = count)
                If g Is Nothing Then
                    g = New TableVectorGroup With {.Start = start, .Count = count}
                    Items.Add(g)
                End If
                Return g
            End Get
        End Property
    End Class

    Public Class RenderTable
        Inherits RenderObject
        Public ReadOnly Property Cells As New TableCells
        Public ReadOnly Property Rows As New TableVectors(Of TableRow)
        Public ReadOnly Property Cols As New TableVectors(Of TableCol)
        Public ReadOnly Property RowGroups As New TableRowGroups
        Public ReadOnly Property CellStyle As New Style
        Public Property ColumnSizingMode As TableSizingModeEnum

        Public Sub New(doc As C1PrintDocument)
        End Sub
    End Class

    Public Class RenderImage
        Inherits RenderObject
        Public Property Image As Image

        Public Sub New()
        End Sub

        Public Sub New(image As Image)
            Me.Image = image
        End Sub
    End Class

    Public Class ParagraphContent
        Friend ReadOnly Parts As New List(Of KeyValuePair(Of String, Style))

        Public Sub AddText(text As String, Optional style As Style = Nothing)
            Parts.Add(New KeyValuePair(Of String, Style)(text, style))
        End Sub
    End Class

    Public Class RenderParagraph
        Inherits RenderObject
        Public ReadOnly Property Content As New ParagraphContent

        Public Sub New(doc As C1PrintDocument)
        End Sub
    End Class

    ' The text of the rich text is printed with the style of the object.
    Public Class RenderRichText
        Inherits RenderObject
        Friend ReadOnly Text As String

        Public Sub New(rtf As String)
            Using box As New System.Windows.Forms.RichTextBox
                box.Rtf = rtf
                Text = box.Text
            End Using
        End Sub
    End Class
End Namespace

Namespace C1.C1Preview.Export
    ' The program only imports this namespace (export is C1PrintDocument.Export).
    Public NotInheritable Class ImportedOnly
    End Class
End Namespace
