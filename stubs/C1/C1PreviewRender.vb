' Stands in for the page layout of the ComponentOne print engine (C1.C1Preview): it turns render
' objects into bands (a table row, a line of text, an image), puts the bands on pages with the
' page header and footer, and draws a page on a Graphics. Sizes are in inches.

Namespace C1.C1Preview
    ' One drawing on a page, from the page's top-left corner: T a text line in the box X..X+W
    ' (aligned once the page tags are filled in), L a line to (X+W, Y+H) Pen wide, F a filled box,
    ' I an image.
    Friend Class PgOp
        Friend Kind As Char
        Friend X, Y, W, H, Pen As Double
        Friend Text As String
        Friend Font As Font
        Friend Color As Color
        Friend Align As AlignHorzEnum
        Friend Image As Image

        Friend Function Moved(dx As Double, dy As Double) As PgOp
            Dim o = DirectCast(MemberwiseClone(), PgOp)
            o.X += dx : o.Y += dy
            Return o
        End Function
    End Class

    ' A slice of laid-out content; pages break only between bands.
    Friend Class PgBand
        Friend H As Double
        Friend ReadOnly Ops As New List(Of PgOp)
        Friend Break, IsHeader As Boolean
    End Class

    Friend Class PgPage
        Friend W, H As Double
        Friend ReadOnly Ops As New List(Of PgOp)
        Friend Restart As Integer?
        Friend No, Count, Group As Integer

        Friend Function Subst(s As String) As String
            ' Only the [PageNo] and [PageCount] tags are replaced here, so any other bracketed
            ' text prints exactly as written; C1PrintDocument would instead resolve such text as a
            ' tag or expression, including tags from its Tags collection.
            Return s.Replace("[PageNo]", CStr(No)).Replace("[PageCount]", CStr(Count))
        End Function

        Friend Function TextX(o As PgOp, t As String) As Double
            Dim free = Math.Max(0, o.W - PgLayout.TextWidth(t, o.Font))
            Return o.X + If(o.Align = AlignHorzEnum.Center, free / 2, If(o.Align = AlignHorzEnum.Right, free, 0))
        End Function

        ' In pixels of a bitmap (its page units are not used for text everywhere). On a printer in
        ' points, with fonts sized in them: there text is placed in points whatever the page unit,
        ' and a font given in points prints a third too large.
        Friend Sub Draw(g As Graphics, Optional onPrinter As Boolean = False)
            g.PageUnit = If(onPrinter, GraphicsUnit.Point, GraphicsUnit.Pixel)
            Dim k = If(onPrinter, 72, g.DpiX)
            For Each o In Ops
                Select Case o.Kind
                    Case "F"c
                        Using b As New SolidBrush(o.Color)
                            g.FillRectangle(b, CSng(o.X * k), CSng(o.Y * k), CSng(o.W * k), CSng(o.H * k))
                        End Using
                    Case "L"c
                        Using p As New Pen(o.Color, CSng(o.Pen * k))
                            g.DrawLine(p, CSng(o.X * k), CSng(o.Y * k), CSng((o.X + o.W) * k), CSng((o.Y + o.H) * k))
                        End Using
                    Case "I"c
                        ' Blending with the pixels beyond the edge turns a small image dark.
                        g.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor
                        g.DrawImage(o.Image, CSng(o.X * k), CSng(o.Y * k), CSng(o.W * k), CSng(o.H * k))
                    Case Else
                        Dim t = Subst(o.Text)
                        Using b As New SolidBrush(o.Color), f = If(onPrinter, New Font(o.Font.FontFamily, o.Font.SizeInPoints, o.Font.Style, GraphicsUnit.World), Nothing)
                            g.DrawString(t, If(f, o.Font), b, CSng(TextX(o, t) * k), CSng(o.Y * k), StringFormat.GenericTypographic)
                        End Using
                End Select
            Next
        End Sub
    End Class

    Friend Class PgLayout
        Private Shared ReadOnly Meas As Graphics = MakeMeas()
        Private Shared ReadOnly Fonts As New Dictionary(Of String, Font)
        Private ReadOnly Amb As List(Of Style)
        Private ReadOnly Pages As New List(Of PgPage)
        Private ReadOnly Seen As New HashSet(Of RenderObject)
        Private ReadOnly Cache As New Dictionary(Of RenderObject, List(Of PgBand))
        Private Cur As PgPage
        Private PosY, Top, Bottom, PW, PH, LM, TM, BM, CW As Double

        Friend Sub New(doc As C1PrintDocument)
            Amb = New List(Of Style) From {doc.Style}
            Dim ps = doc.PageLayout.PageSettings
            ' Every page is US Letter, 8.5 by 11 inches, with the two sides swapped for landscape,
            ' and the paper size in the page settings is never read; C1PrintDocument instead lays
            ' its pages out on the paper that its page settings name.
            PW = 8.5 : PH = 11
            If ps.Landscape Then PW = 11 : PH = 8.5
            LM = Margin(ps.LeftMargin) : TM = Margin(ps.TopMargin) : BM = Margin(ps.BottomMargin)
            CW = PW - LM - Margin(ps.RightMargin)
        End Sub

        Private Shared Function Margin(u As Unit) As Double
            Return If(u.Given, u.Inches, 0.75)
        End Function

        Private Shared Function MakeMeas() As Graphics
            Return Graphics.FromImage(New Bitmap(1, 1))
        End Function

        Friend Shared Function TextWidth(s As String, f As Font) As Double
            If s = "" Then Return 0
            SyncLock Meas
                Return Meas.MeasureString(s, f, PointF.Empty, StringFormat.GenericTypographic).Width / Meas.DpiX
            End SyncLock
        End Function

        Private Shared Function FontOf(chain As List(Of Style)) As Font
            Dim name = If(Style.Find(chain, Function(s) s.FontName), "Arial")
            Dim size = If(Style.Find(chain, Function(s) s.FontSize), 10.0F)
            Dim st = FontStyle.Regular
            If If(Style.Find(chain, Function(s) s.FontBold), False) Then st = st Or FontStyle.Bold
            If If(Style.Find(chain, Function(s) s.FontItalic), False) Then st = st Or FontStyle.Italic
            If If(Style.Find(chain, Function(s) s.FontUnderline), False) Then st = st Or FontStyle.Underline
            Dim key = name.ToUpperInvariant & "|" & size & "|" & CInt(st)
            SyncLock Fonts
                If Not Fonts.ContainsKey(key) Then Fonts(key) = New Font(name, size, st)
                Return Fonts(key)
            End SyncLock
        End Function

        Private Shared Function Wrap(text As String, f As Font, w As Double, wrapOn As Boolean) As List(Of String)
            Dim lines As New List(Of String)
            text = text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf)
            If text.EndsWith(vbLf) Then text = text.Substring(0, text.Length - 1)
            For Each para In text.Split(ChrW(10))
                If Not wrapOn OrElse TextWidth(para, f) <= w + 0.01 Then lines.Add(para) : Continue For
                Dim line = ""
                For Each word In para.Split(" "c)
                    Dim t = If(line = "", word, line & " " & word)
                    If line <> "" AndAlso TextWidth(t, f) > w + 0.01 Then lines.Add(line) : line = word Else line = t
                Next
                lines.Add(line)
            Next
            Return lines
        End Function

        ' Lays text out in the box at (x, y) of width w; returns its height.
        Private Shared Function PutText(ops As List(Of PgOp), text As String, chain As List(Of Style), x As Double, y As Double, w As Double) As Double
            Dim f = FontOf(chain)
            SyncLock Meas
                Dim lh = f.GetHeight(Meas) / Meas.DpiY * If(Style.Find(chain, Function(s) s.LineSpacing), 100.0) / 100
                Dim col = If(Style.Find(chain, Function(s) s.TextColor), Color.Black)
                Dim align = If(Style.Find(chain, Function(s) s.TextAlignHorz), AlignHorzEnum.Left)
                Dim lines = Wrap(If(text, ""), f, w, If(Style.Find(chain, Function(s) s.WordWrap), True))
                For i = 0 To lines.Count - 1
                    ops.Add(New PgOp With {.Kind = "T"c, .X = x, .Y = y + i * lh, .W = w, .Text = lines(i), .Font = f, .Color = col, .Align = align})
                Next
                Return lines.Count * lh
            End SyncLock
        End Function

        Private Shared Function Chain(first As IEnumerable(Of Style), rest As List(Of Style)) As List(Of Style)
            Dim l = first.ToList()
            l.AddRange(rest)
            Return l
        End Function

        Private Shared Function NumberingOf(o As RenderObject) As PageNumberingChange
            If o Is Nothing OrElse o.PageNumberingChange IsNot Nothing Then Return o?.PageNumberingChange
            Dim t = TryCast(o, RenderTable)
            If t Is Nothing Then Return Nothing
            Return t.Cells.Items.Values.Select(Function(c) NumberingOf(c.RenderObject)).FirstOrDefault(Function(n) n IsNot Nothing)
        End Function

        Private Function Flowed(o As RenderObject) As List(Of PgBand)
            If Not Cache.ContainsKey(o) Then Cache(o) = Flow(o, CW, Amb)
            Return Cache(o)
        End Function

        ' The bands of an object laid out w inches wide; amb is the style chain of what holds it.
        Private Function Flow(o As RenderObject, w As Double, amb As List(Of Style)) As List(Of PgBand)
            Dim bands As New List(Of PgBand)
            If TypeOf o Is RenderTable Then
                bands = TableFlow(DirectCast(o, RenderTable), w, amb)
            ElseIf TypeOf o Is RenderImage Then
                Dim img = DirectCast(o, RenderImage).Image
                If img IsNot Nothing Then
                    Dim h = If(o.Height.Given, o.Height.Inches, img.Height / img.VerticalResolution)
                    Dim iw = h * img.Width / img.Height
                    If iw > w Then h = h * w / iw : iw = w
                    Dim b As New PgBand With {.H = h}
                    b.Ops.Add(New PgOp With {.Kind = "I"c, .W = iw, .H = h, .Image = img})
                    bands.Add(b)
                End If
            Else
                Dim parts As New List(Of KeyValuePair(Of String, Style))
                If TypeOf o Is RenderParagraph Then
                    parts = DirectCast(o, RenderParagraph).Content.Parts
                Else
                    parts.Add(New KeyValuePair(Of String, Style)(DirectCast(o, RenderRichText).Text, Nothing))
                End If
                Dim ch = Chain({o.Style}, amb)
                For Each p In parts
                    Dim ops As New List(Of PgOp)
                    Dim h = PutText(ops, p.Key, If(p.Value Is Nothing, ch, Chain({p.Value}, ch)), 0, 0, w)
                    For Each op In ops
                        Dim b As New PgBand With {.H = h / ops.Count}
                        b.Ops.Add(op.Moved(0, -op.Y))
                        bands.Add(b)
                    Next
                Next
            End If
            If o.Style.Spacing.Top.Given Then bands.Insert(0, New PgBand With {.H = o.Style.Spacing.Top.Inches})
            If o.Style.Spacing.Bottom.Given Then bands.Add(New PgBand With {.H = o.Style.Spacing.Bottom.Inches})
            Return bands
        End Function

        Private Shared Function Side(styles As IEnumerable(Of Style), pick As Func(Of Offsets, Unit)) As Double
            Dim u = styles.Select(Function(s) pick(s.Padding)).FirstOrDefault(Function(x) x.Given)
            Return u.Inches
        End Function

        Private Shared Sub AddLine(ops As List(Of PgOp), lines As IEnumerable(Of LineDef), x As Double, y As Double, w As Double, h As Double)
            Dim ld = lines.FirstOrDefault(Function(l) l IsNot Nothing)
            If ld IsNot Nothing Then ops.Add(New PgOp With {.Kind = "L"c, .X = x, .Y = y, .W = w, .H = h, .Pen = ld.Width.Inches, .Color = ld.Color})
        End Sub

        Private Class CellBox
            Friend R, C, SR, SC As Integer
            Friend Cell As TableCell
            Friend Chain As List(Of Style)
            Friend Ops As New List(Of PgOp)
            Friend H As Double
        End Class

        ' Column widths: given widths, content widths (Auto), shares of the rest (Star and the
        ' like); the whole narrowed to w when wider. With w < 0 every column takes its content width.
        Private Function ColWidths(t As RenderTable, w As Double, amb As List(Of Style)) As Double()
            Dim nr = Math.Max(t.Rows.Items.Count, t.Cells.RowCount), nc = Math.Max(t.Cols.Items.Count, t.Cells.ColCount)
            Dim cw(nc - 1) As Double, free As New List(Of Integer), share As New List(Of Integer)
            For c = 0 To nc - 1
                Dim col = If(c < t.Cols.Items.Count, t.Cols.Items(c), New TableCol)
                If col.Width.Given AndAlso Not col.Width.IsAuto Then cw(c) = col.Width.Inches : Continue For
                free.Add(c)
                Dim mode = If(col.SizingMode, t.ColumnSizingMode)
                If w >= 0 AndAlso Not t.Width.IsAuto AndAlso mode <> TableSizingModeEnum.Auto AndAlso mode <> TableSizingModeEnum.RequestedAbsolute Then share.Add(c) : Continue For
                For r = 0 To nr - 1
                    Dim cell As TableCell = Nothing
                    If Not t.Cells.Items.TryGetValue(New Point(c, r), cell) OrElse cell.SpanCols > 1 Then Continue For
                    Dim row = If(r < t.Rows.Items.Count, t.Rows.Items(r), New TableRow)
                    Dim pads = {cell.CellStyle, cell.Style, row.CellStyle, col.CellStyle, t.CellStyle}
                    Dim inner As Double
                    If cell.RenderObject IsNot Nothing Then
                        inner = NaturalWidth(cell.RenderObject, amb)
                    Else
                        Dim f = FontOf(Chain({cell.Style, cell.CellStyle, row.CellStyle, row.Style, col.CellStyle, col.Style, t.CellStyle, t.Style}, amb))
                        inner = cell.Text.Replace(vbCrLf, vbLf).Split(ChrW(10)).Max(Function(s) TextWidth(s, f))
                    End If
                    cw(c) = Math.Max(cw(c), inner + Side(pads, Function(p) p.Left) + Side(pads, Function(p) p.Right) + 0.02)
                Next
            Next
            If w < 0 Then Return cw
            Dim rest = w - cw.Sum()
            If share.Count > 0 Then
                For Each c In share : cw(c) = Math.Max(0, rest) / share.Count : Next
            ElseIf rest > 0 AndAlso free.Count > 0 AndAlso Not t.Width.IsAuto Then
                For Each c In free : cw(c) += rest / free.Count : Next
            End If
            Dim total = cw.Sum()
            If total > w AndAlso total > 0 Then
                ' Columns sized to their content keep their width while the others give way.
                Dim auto = Enumerable.Range(0, nc).Where(Function(c) c < t.Cols.Items.Count AndAlso If(t.Cols.Items(c).SizingMode, t.ColumnSizingMode) = TableSizingModeEnum.Auto).ToList()
                Dim kept = auto.Sum(Function(c) cw(c))
                If kept >= w OrElse kept >= total Then auto.Clear() : kept = 0
                For c = 0 To nc - 1
                    If Not auto.Contains(c) Then cw(c) *= (w - kept) / (total - kept)
                Next
            End If
            Return cw
        End Function

        Private Function NaturalWidth(o As RenderObject, amb As List(Of Style)) As Double
            If TypeOf o Is RenderTable Then Return ColWidths(DirectCast(o, RenderTable), -1, amb).Sum()
            Dim b = Flow(o, 100, amb).SelectMany(Function(x) x.Ops)
            Return If(b.Any(), b.Max(Function(op) If(op.Kind = "T"c, TextWidth(op.Text, op.Font), op.W)), 0)
        End Function

        Private Function TableFlow(t As RenderTable, w As Double, amb As List(Of Style)) As List(Of PgBand)
            Dim bands As New List(Of PgBand)
            Dim nr = Math.Max(t.Rows.Items.Count, t.Cells.RowCount), nc = Math.Max(t.Cols.Items.Count, t.Cells.ColCount)
            If nr = 0 OrElse nc = 0 Then Return bands
            Dim cw = ColWidths(t, w, amb)
            Dim xs(nc) As Double
            For c = 0 To nc - 1 : xs(c + 1) = xs(c) + cw(c) : Next
            Dim rows = Enumerable.Range(0, nr).Select(Function(r) If(r < t.Rows.Items.Count, t.Rows.Items(r), New TableRow)).ToArray()
            Dim cols = Enumerable.Range(0, nc).Select(Function(c) If(c < t.Cols.Items.Count, t.Cols.Items(c), New TableCol)).ToArray()
            Dim covered(nr - 1, nc - 1) As Boolean, rh(nr - 1) As Double
            Dim boxes As New List(Of CellBox)
            For r = 0 To nr - 1
                For c = 0 To nc - 1
                    If covered(r, c) Then Continue For
                    Dim cell As TableCell = Nothing
                    If Not t.Cells.Items.TryGetValue(New Point(c, r), cell) Then cell = New TableCell
                    Dim bx As New CellBox With {.R = r, .C = c, .Cell = cell, .SR = Math.Max(1, Math.Min(cell.SpanRows, nr - r)), .SC = Math.Max(1, Math.Min(cell.SpanCols, nc - c))}
                    For i = r To r + bx.SR - 1
                        For j = c To c + bx.SC - 1 : covered(i, j) = True : Next
                    Next
                    Dim row = rows(r), col = cols(c)
                    bx.Chain = Chain({cell.Style, cell.CellStyle, row.CellStyle, row.Style, col.CellStyle, col.Style, t.CellStyle, t.Style}, amb)
                    Dim pads = {cell.CellStyle, cell.Style, row.CellStyle, col.CellStyle, t.CellStyle}
                    Dim pl = Side(pads, Function(p) p.Left), pt = Side(pads, Function(p) p.Top)
                    Dim inner = xs(c + bx.SC) - xs(c) - pl - Side(pads, Function(p) p.Right)
                    Dim h As Double = 0
                    If cell.RenderObject IsNot Nothing Then
                        For Each b In Flow(cell.RenderObject, inner, bx.Chain)
                            bx.Ops.AddRange(b.Ops.Select(Function(op) op.Moved(pl, pt + h)))
                            h += b.H
                        Next
                    Else
                        h = PutText(bx.Ops, cell.Text, bx.Chain, pl, pt, inner)
                    End If
                    bx.H = h + pt + Side(pads, Function(p) p.Bottom)
                    If bx.SR = 1 Then rh(r) = Math.Max(rh(r), bx.H)
                    boxes.Add(bx)
                Next
            Next
            For Each bx In boxes.Where(Function(b) b.SR > 1)
                Dim have = Enumerable.Range(bx.R, bx.SR).Sum(Function(i) rh(i))
                If bx.H > have Then rh(bx.R + bx.SR - 1) += bx.H - have
            Next
            Dim grid = t.Style.GridLines, tb = t.Style.Borders
            For ri = 0 To nr - 1
                Dim r = ri, row = rows(r), rb = row.Style.Borders
                Dim band As New PgBand With {.H = rh(r), .Break = row.PageBreakBehavior = PageBreakBehaviorEnum.MustBreak,
                    .IsHeader = t.RowGroups.Items.Any(Function(g) (g.PageHeader OrElse g.Header = TableHeaderEnum.Page) AndAlso r >= g.Start AndAlso r < g.Start + g.Count)}
                For Each bx In boxes.Where(Function(b) b.R = r)
                    Dim x = xs(bx.C), bw = xs(bx.C + bx.SC) - x, bh = Enumerable.Range(r, bx.SR).Sum(Function(i) rh(i))
                    Dim cell = bx.Cell, col = cols(bx.C), cb = cell.Style.Borders
                    Dim back = Style.Find({cell.Style, row.Style, col.Style}, Function(s) s.BackColor)
                    If back.HasValue Then band.Ops.Add(New PgOp With {.Kind = "F"c, .X = x, .W = bw, .H = bh, .Color = back.Value})
                    Dim va = If(Style.Find(bx.Chain, Function(s) s.TextAlignVert), AlignVertEnum.Top)
                    Dim dy = If(va = AlignVertEnum.Top, 0, (bh - bx.H) / If(va = AlignVertEnum.Center, 2, 1))
                    band.Ops.AddRange(bx.Ops.Select(Function(op) op.Moved(x, dy)))
                    Dim first = bx.C = 0, last = bx.C + bx.SC = nc
                    AddLine(band.Ops, {cb.Top, rb.Top, grid.Horz, If(r = 0, tb.Top, Nothing)}, x, 0, bw, 0)
                    AddLine(band.Ops, {cb.Bottom, rb.Bottom, grid.Horz, If(r + bx.SR = nr, tb.Bottom, Nothing)}, x, bh, bw, 0)
                    AddLine(band.Ops, {cb.Left, If(first, rb.Left, Nothing), grid.Vert, If(first, tb.Left, Nothing)}, x, 0, 0, bh)
                    AddLine(band.Ops, {cb.Right, If(last, rb.Right, Nothing), grid.Vert, If(last, tb.Right, Nothing)}, x + bw, 0, 0, bh)
                Next
                bands.Add(band)
            Next
            Return bands
        End Function

        Private Sub Place(b As PgBand, x As Double, y As Double)
            Cur.Ops.AddRange(b.Ops.Select(Function(op) op.Moved(x, y)))
        End Sub

        ' A new page with the header and footer that were current when the item was added.
        Private Sub NewPage(it As PgItem)
            Cur = New PgPage With {.W = PW, .H = PH}
            Pages.Add(Cur)
            PosY = TM
            If it.Header IsNot Nothing Then
                For Each b In Flowed(it.Header) : Place(b, LM, PosY) : PosY += b.H : Next
                Dim n = NumberingOf(it.Header)
                If n IsNot Nothing AndAlso Seen.Add(it.Header) Then Cur.Restart = n.Value
            End If
            Top = PosY
            Bottom = PH - BM
            If it.Footer IsNot Nothing Then
                Bottom -= Flowed(it.Footer).Sum(Function(b) b.H)
                Dim y = Bottom
                For Each b In Flowed(it.Footer) : Place(b, LM, y) : y += b.H : Next
            End If
        End Sub

        Friend Function Run(items As List(Of PgItem)) As List(Of PgPage)
            Dim pending = False
            For Each it In items
                If it.Direct Then
                    If Cur Is Nothing Then NewPage(it)
                    If it.Text IsNot Nothing Then
                        PutText(Cur.Ops, it.Text, New List(Of Style) From {it.TextStyle}, LM + it.X, TM + it.Y, it.W)
                    Else
                        Dim y = TM + it.Y
                        For Each b In Flow(it.Obj, CW - it.X, Amb) : Place(b, LM + it.X, y) : y += b.H : Next
                    End If
                    Continue For
                End If
                If it.Obj.BreakBefore = BreakEnum.Page AndAlso Cur IsNot Nothing Then pending = True
                Dim bands = Flow(it.Obj, CW, Amb)
                Dim heads = bands.Where(Function(b) b.IsHeader).ToList()
                Dim n = NumberingOf(it.Obj)
                For i = 0 To bands.Count - 1
                    Dim b = bands(i)
                    If Cur Is Nothing OrElse pending OrElse (b.Break AndAlso i > 0) OrElse (PosY + b.H > Bottom + 0.001 AndAlso PosY > Top + 0.001) Then
                        NewPage(it)
                        pending = False
                        If i > 0 AndAlso Not b.IsHeader Then
                            For Each hb In heads : Place(hb, LM, PosY) : PosY += hb.H : Next
                        End If
                    End If
                    If i = 0 AndAlso n IsNot Nothing Then Cur.Restart = n.Value
                    Place(b, LM, PosY)
                    PosY += b.H
                Next
            Next
            ' Numbering runs on from 1 and starts again where a numbering change was met;
            ' [PageCount] is the last number of the run.
            Dim no = 1, grp = 0
            For i = 0 To Pages.Count - 1
                If Pages(i).Restart.HasValue Then
                    no = Pages(i).Restart.Value
                    If i > 0 Then grp += 1
                End If
                Pages(i).No = no : Pages(i).Group = grp : no += 1
            Next
            For Each p In Pages
                Dim g = p.Group
                p.Count = Pages.Where(Function(q) q.Group = g).Max(Function(q) q.No)
            Next
            Return Pages
        End Function
    End Class
End Namespace
