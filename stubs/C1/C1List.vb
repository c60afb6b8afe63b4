' Stands in for ComponentOne C1List (C1.Win.C1List.C1Combo): a drop-down list of rows given as
' separated strings (AddItem); Text is the first column of the chosen row.
Imports System.ComponentModel

Namespace C1.Win.C1List
    Public Enum ComboStyleEnum
        DropdownList = 2
    End Enum

    Public Enum DataModeEnum
        AddItem = 3
    End Enum

    Public Enum LineStyleEnum
        None = 0
    End Enum

    Public Class C1Combo
        Inherits UserControl
        Implements ISupportInitialize

        Public Class GridLine
            Public Property Style As LineStyleEnum
        End Class

        Private ReadOnly box As New ComboBox With {.Dock = DockStyle.Fill, .DropDownStyle = ComboBoxStyle.DropDownList}
        Private ReadOnly rows As New List(Of String())

        Public Property AddItemSeparator As Char = ";"c
        Public Property Caption As String
        Public Property CaptionHeight As Integer
        Public Property ColumnCaptionHeight As Integer
        Public Property ColumnFooterHeight As Integer
        Public Property ItemHeight As Integer
        Public Property CharacterCasing As CharacterCasing
        Public Property ComboStyle As ComboStyleEnum
        Public Property DataMode As DataModeEnum
        Public Property DeadAreaBackColor As Color
        Public Property EditorBackColor As Color
        Public Property EditorFont As Font
        Public Property EditorForeColor As Color
        Public ReadOnly Property Images As New List(Of Image)
        Public Property MatchEntryTimeout As Long
        Public Property MaxLength As Integer
        Public Property MouseCursor As Cursor
        Public ReadOnly Property RowDivider As New GridLine
        Public Property RowSubDividerColor As Color
        Public Property PropBag As String

        Public WriteOnly Property MaxDropDownItems As Short
            Set(v As Short)
                box.MaxDropDownItems = v
            End Set
        End Property

        Public Sub New()
            Controls.Add(box)
        End Sub

        ' The plain list shows no header row.
        Public Sub AddItemTitles(titles As String)
        End Sub

        Public Sub AddItem(item As String)
            Dim cols = item.Split(AddItemSeparator)
            rows.Add(cols)
            ' Each row shows as one line with its columns joined by spaces, where the real C1Combo
            ' drops down a grid with a column per field.
            box.Items.Add(String.Join("   ", cols))
        End Sub

        Public Overrides Property Text As String
            Get
                Return If(box.SelectedIndex < 0, "", rows(box.SelectedIndex)(0))
            End Get
            Set(v As String)
                MyBase.Text = v
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
