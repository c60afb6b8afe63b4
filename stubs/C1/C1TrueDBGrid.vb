' Stands in for ComponentOne True DBGrid (C1.Win.C1TrueDBGrid.C1TrueDBGrid): a grid on a
' DataGridView whose columns come from the bound table, with a caption, a filter bar, a text
' layout file and the grid events the program handles.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.IO

Namespace C1.Win.C1TrueDBGrid
    ''' <summary>
    ''' The inner DataGridView is rebuilt column by column on each binding or layout load, and its
    ''' events come out again as this grid's own events. While the filter bar is visible, its text
    ''' boxes follow the columns and set the bound view's RowFilter. The C1 grid's display-only
    ''' members are kept as plain properties that nothing here reads.
    ''' </summary>
    Public Enum MarqueeEnum
        HighlightRow = 3
    End Enum

    Public Enum VisualStyle
        Office2007Blue = 3
        Office2010Blue = 6
    End Enum

    Public Enum PointAtEnum
        AtNowhere = 0
        AtDataArea = 1
    End Enum

    Public Class C1DataColumn
        Public Property Value As Object
    End Class

    Public Class C1DisplayColumn
        Public ReadOnly Property DataColumn As New C1DataColumn
    End Class

    Public Class BeforeColUpdateEventArgs
        Inherits EventArgs
        Public Property OldValue As Object
        Public Property Cancel As Boolean
        Public ReadOnly Property Column As New C1DisplayColumn
    End Class

    Public Class BeforeColEditEventArgs
        Inherits EventArgs
    End Class

    Public Class ColMoveEventArgs
        Inherits EventArgs
    End Class

    Public Class ColResizeEventArgs
        Inherits EventArgs
    End Class

    Public Class FormatTextEventArgs
        Inherits EventArgs
        Public Property ColIndex As Integer
        Public Property Value As String
    End Class

    Public Class ErrorEventArgs
        Inherits EventArgs
        Public Property Exception As Exception
        Public Property Handled As Boolean
    End Class

    Public Class C1TrueDBGrid
        Inherits UserControl
        Implements ISupportInitialize

        Public Class GridSplit
            Friend g As DataGridView
            Public ReadOnly Property Rows As DataGridViewRowCollection
                Get
                    Return g.Rows
                End Get
            End Property
        End Class

        Public Class GridSplits
            Friend ReadOnly split As New GridSplit
            Default Public ReadOnly Property Item(i As Integer) As GridSplit
                Get
                    ' Any index gives the one split over the one DataGridView, whereas C1 keeps a
                    ' split per pane and Splits(i) picks among them.
                    Return split
                End Get
            End Property
        End Class

        Public Class GridPreviewInfo
            Public Property Location As Point
            Public Property Size As Size
            Public Property ZoomFactor As Double
        End Class

        Public Class GridPrintInfo
            Public Property PageSettings As PageSettings
        End Class

        ' Enter must reach the grid's KeyDown handlers before the grid moves to the next row.
        Private Class InnerGrid
            Inherits DataGridView
            Friend owner As C1TrueDBGrid
            Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
                owner.OnKeyDown(e)
                If Not e.Handled Then MyBase.OnKeyDown(e)
            End Sub
            Protected Overrides Function ProcessDialogKey(keyData As Keys) As Boolean
                If keyData = Keys.Enter Then
                    Dim e As New KeyEventArgs(keyData)
                    owner.OnKeyDown(e)
                    If e.Handled Then Return True
                End If
                Return MyBase.ProcessDialogKey(keyData)
            End Function
        End Class

        Private ReadOnly g As New InnerGrid With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False,
            .AllowUserToDeleteRows = False, .AllowUserToOrderColumns = True, .AutoGenerateColumns = False, .RowHeadersWidth = 24}
        Private ReadOnly cap As New Label With {.Dock = DockStyle.Top, .TextAlign = ContentAlignment.MiddleCenter}
        Private ReadOnly bar As New Panel With {.Dock = DockStyle.Top, .Visible = False}
        Private view As DataView
        Private colLayout As String()
        Private quiet As Boolean

        Public Event ColMove(sender As Object, e As ColMoveEventArgs)
        Public Event ColResize(sender As Object, e As ColResizeEventArgs)
        Public Event BeforeColUpdate(sender As Object, e As BeforeColUpdateEventArgs)
        Public Event BeforeColEdit(sender As Object, e As BeforeColEditEventArgs)
        Public Event FormatText(sender As Object, e As FormatTextEventArgs)
        Public Event [Error](sender As Object, e As ErrorEventArgs)

        Public Property AllowUpdate As Boolean = True
        Public Property GroupByCaption As String
        Public ReadOnly Property Images As New List(Of Image)
        ''' <summary>
        ''' This is kept but never read, and EndInit is empty, so a designer layout in PropBag is
        ''' not restored as in C1. The columns come only from the bound table and LoadLayout.
        ''' </summary>
        Public Property PropBag As String
        Public Property RowSubDividerColor As Color
        Public Property UseCompatibleTextRendering As Boolean
        ''' <summary>
        ''' This is stored only, and the grid keeps the DataGridView's own look, whereas in C1 it
        ''' picks the Office colour scheme.
        ''' </summary>
        Public Property VisualStyle As VisualStyle
        ''' <summary>
        ''' PreviewInfo and PrintInfo are plain holders. This grid cannot print or preview itself,
        ''' which C1 offers through PrintInfo.
        ''' </summary>
        Public ReadOnly Property PreviewInfo As New GridPreviewInfo
        Public ReadOnly Property PrintInfo As New GridPrintInfo
        Public ReadOnly Property Splits As New GridSplits

        Public Sub New()
            g.owner = Me
            Splits.split.g = g
            Controls.Add(g)
            Controls.Add(bar)
            Controls.Add(cap)
            AddHandler g.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler g.MouseUp, Sub(s, e) OnMouseUp(New MouseEventArgs(e.Button, e.Clicks, e.X + g.Left, e.Y + g.Top, e.Delta))
            AddHandler g.ColumnDisplayIndexChanged, Sub(s, e)
                                                         If Not quiet Then RaiseEvent ColMove(Me, New ColMoveEventArgs)
                                                         PlaceFilters()
                                                     End Sub
            AddHandler g.ColumnWidthChanged, Sub(s, e)
                                                  If Not quiet Then RaiseEvent ColResize(Me, New ColResizeEventArgs)
                                                  PlaceFilters()
                                              End Sub
            AddHandler g.Scroll, Sub(s, e) PlaceFilters()
            AddHandler g.CellBeginEdit, Sub(s, e) RaiseEvent BeforeColEdit(Me, New BeforeColEditEventArgs)
            AddHandler g.CellValidating, AddressOf ColUpdating
            AddHandler g.CellFormatting, Sub(s, e)
                                              If e.RowIndex < 0 Then Return
                                              Dim a As New FormatTextEventArgs With {.ColIndex = view.Table.Columns.IndexOf(g.Columns(e.ColumnIndex).DataPropertyName), .Value = If(IsDBNull(e.Value) OrElse e.Value Is Nothing, "", e.Value.ToString())}
                                              RaiseEvent FormatText(Me, a)
                                              If a.Value <> e.Value?.ToString() Then e.Value = a.Value : e.FormattingApplied = True
                                          End Sub
            AddHandler g.DataError, Sub(s, e)
                                         Dim a As New ErrorEventArgs With {.Exception = e.Exception}
                                         RaiseEvent [Error](Me, a)
                                         If Not a.Handled Then MessageBox.Show(e.Exception.Message, Text)
                                     End Sub
        End Sub

        ''' <summary>
        ''' Caption and the other settings below have no getter here, unlike the read-write C1
        ''' properties.
        ''' </summary>
        Public WriteOnly Property Caption As String
            Set(v As String)
                cap.Text = v
            End Set
        End Property

        Public WriteOnly Property CaptionHeight As Integer
            Set(v As Integer)
                cap.Height = v
            End Set
        End Property

        Public WriteOnly Property RowHeight As Integer
            Set(v As Integer)
                g.RowTemplate.Height = v
            End Set
        End Property

        Public WriteOnly Property MarqueeStyle As MarqueeEnum
            Set(v As MarqueeEnum)
                g.SelectionMode = If(v = MarqueeEnum.HighlightRow, DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.CellSelect)
            End Set
        End Property

        ' Shows one search box over each column; the rows shown are those whose columns begin with
        ' what is typed there.
        Public WriteOnly Property FilterBar As Boolean
            Set(v As Boolean)
                bar.Visible = v
                PlaceFilters()
            End Set
        End Property

        Public Sub SetDataBinding(dataSource As Object, dataMember As String, holdFields As Boolean)
            If holdFields AndAlso g.Columns.Count > 0 Then colLayout = CurrentLayout()
            view = CType(dataSource, DataSet).Tables(dataMember).DefaultView
            BuildColumns()
        End Sub

        ' The columns are made afresh in the layout's order, because moving columns by DisplayIndex
        ' goes wrong under Mono. Columns the layout does not name follow in table order.
        Private Sub BuildColumns()
            If view Is Nothing Then Return
            Dim saved As New Dictionary(Of String, String())
            For Each l In If(colLayout, {})
                Dim p = l.Split(CChar(vbTab))
                If p.Length = 4 AndAlso IsNumeric(p(1)) AndAlso IsNumeric(p(2)) Then saved(p(0)) = p
            Next
            quiet = True
            g.DataSource = Nothing
            g.Columns.Clear()
            bar.Controls.Clear()
            For Each dc In view.Table.Columns.Cast(Of DataColumn).OrderBy(Function(x) If(saved.ContainsKey(x.ColumnName), CInt(saved(x.ColumnName)(1)), Integer.MaxValue))
                ' The program locks every column of an editable grid but the amount to apply.
                Dim c As New DataGridViewTextBoxColumn With {.Name = dc.ColumnName, .HeaderText = dc.ColumnName, .DataPropertyName = dc.ColumnName,
                    .ValueType = dc.DataType, .ReadOnly = Not AllowUpdate OrElse dc.ColumnName <> "APPLY"}
                If saved.ContainsKey(dc.ColumnName) Then
                    c.Width = Math.Max(CInt(saved(dc.ColumnName)(2)), 5)
                    c.Visible = saved(dc.ColumnName)(3) <> "False"
                End If
                g.Columns.Add(c)
                Dim t As New TextBox With {.Tag = dc.ColumnName}
                AddHandler t.TextChanged, AddressOf Filter
                bar.Controls.Add(t)
            Next
            g.DataSource = view
            quiet = False
            bar.Height = If(bar.Controls.Count > 0, bar.Controls(0).Height, 20)
            PlaceFilters()
        End Sub

        Private Sub PlaceFilters()
            If Not bar.Visible Then Return
            For Each t As Control In bar.Controls
                Dim c = g.Columns(CStr(t.Tag))
                Dim r = g.GetColumnDisplayRectangle(c.Index, False)
                t.Visible = c.Visible AndAlso r.Width > 0
                t.SetBounds(r.X, 0, r.Width, t.Height)
            Next
        End Sub

        Private Sub Filter(sender As Object, e As EventArgs)
            Dim parts As New List(Of String)
            For Each t As Control In bar.Controls
                Dim s = t.Text.Replace("'", "''").Replace("[", "").Replace("]", "").Replace("*", "").Replace("%", "")
                If s <> "" Then parts.Add("Convert([" & CStr(t.Tag) & "], 'System.String') LIKE '" & s & "*'")
            Next
            view.RowFilter = String.Join(" AND ", parts)
        End Sub

        Private Sub ColUpdating(sender As Object, e As DataGridViewCellValidatingEventArgs)
            Dim cell = g(e.ColumnIndex, e.RowIndex)
            If Not g.IsCurrentCellInEditMode OrElse CStr(e.FormattedValue) = CStr(cell.FormattedValue) Then Return
            Dim a As New BeforeColUpdateEventArgs With {.OldValue = cell.Value}
            a.Column.DataColumn.Value = e.FormattedValue
            Try
                a.Column.DataColumn.Value = Convert.ChangeType(e.FormattedValue, cell.ValueType)
            Catch ex As Exception
            End Try
            RaiseEvent BeforeColUpdate(Me, a)
            If a.Cancel Then e.Cancel = True : g.CancelEdit()
        End Sub

        ' A layout file holds one line a column: name, position, width and whether it is shown.
        Public Sub SaveLayout(fileName As String)
            ' This writes one tab-separated line per column, in the order of the columns
            ' collection, not the XML layout that C1 writes.
            File.WriteAllLines(fileName, CurrentLayout())
        End Sub

        ' Lines that do not name a column of the grid (such as another program's layout) are skipped.
        Public Sub LoadLayout(fileName As String)
            colLayout = If(File.Exists(fileName), File.ReadAllLines(fileName), Nothing)
            BuildColumns()
        End Sub

        Private Function CurrentLayout() As String()
            Return g.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.Name & vbTab & c.DisplayIndex & vbTab & c.Width & vbTab & c.Visible).ToArray()
        End Function

        ' Row, Bookmark and the row of Item all count the rows as the grid shows them.
        Default Public Property Item(row As Integer, col As Integer) As Object
            Get
                Return view(row)(col)
            End Get
            Set(v As Object)
                view(row).Row(col) = v
            End Set
        End Property

        Public Shadows Sub Update()
            g.EndEdit()
            g.Refresh()
        End Sub

        Public ReadOnly Property Bookmark As Integer
            Get
                Return Row
            End Get
        End Property

        Public Property Row As Integer
            Get
                Return If(g.CurrentRow Is Nothing, -1, g.CurrentRow.Index)
            End Get
            Set(v As Integer)
                Dim c = If(g.CurrentCell IsNot Nothing, g.CurrentCell.ColumnIndex, g.Columns.Cast(Of DataGridViewColumn).First(Function(x) x.Visible).Index)
                g.CurrentCell = g(c, v)
            End Set
        End Property

        Public Function PointAt(x As Integer, y As Integer) As PointAtEnum
            ' Only cells count as AtDataArea. Headers, row selectors and empty space all give
            ' AtNowhere, whereas C1 has its own values for those parts.
            Return If(g.HitTest(x - g.Left, y - g.Top).Type = DataGridViewHitTestType.Cell, PointAtEnum.AtDataArea, PointAtEnum.AtNowhere)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
