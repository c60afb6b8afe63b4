' Stands in for the PDF export of the ComponentOne print engine (C1.C1Preview.Export): writes laid-out
' pages as a plain PDF 1.4 file with the standard Type1 fonts (text), lines, boxes and images.
Imports System.Globalization
Imports System.Text

Namespace C1.C1Preview
    Friend Module PdfWriter
        Private ReadOnly FontNames As String() = {"Times-Roman", "Times-Bold", "Times-Italic", "Times-BoldItalic",
            "Helvetica", "Helvetica-Bold", "Helvetica-Oblique", "Helvetica-BoldOblique",
            "Courier", "Courier-Bold", "Courier-Oblique", "Courier-BoldOblique"}

        Private Function Num(d As Double) As String
            Return d.ToString("0.###", CultureInfo.InvariantCulture)
        End Function

        Private Function Rgb(c As Color, op As String) As String
            Return Num(c.R / 255) & " " & Num(c.G / 255) & " " & Num(c.B / 255) & " " & op & " "
        End Function

        ''' <summary>
        ''' Every font is drawn as one of the twelve standard Type1 fonts picked from its name and
        ''' its bold and italic flags, and no font is embedded; the ComponentOne PDF exporter can
        ''' embed the TrueType fonts that the report uses.
        ''' </summary>
        Private Function FontNo(f As Font) As Integer
            Dim n = (f.OriginalFontName & " " & f.Name).ToLowerInvariant
            Dim family = If(n.Contains("courier"), 8, If(n.Contains("times") OrElse n.Contains("roman") OrElse n.Contains("serif") AndAlso Not n.Contains("sans"), 0, 4))
            Return family + If(f.Bold, 1, 0) + If(f.Italic, 2, 0)
        End Function

        ' Text as a PDF string: Latin-1 bytes, with the three special characters escaped.
        Private Function PdfText(s As String) As String
            Dim sb As New StringBuilder("(")
            For Each ch In s
                If ch = "\"c OrElse ch = "("c OrElse ch = ")"c Then sb.Append("\"c)
                sb.Append(If(AscW(ch) < 256, ch, "?"c))
            Next
            Return sb.Append(")").ToString
        End Function

        Private Function ImageData(img As Image) As String
            Using bmp As New Bitmap(img)
                Dim sb As New StringBuilder(bmp.Width * bmp.Height * 3)
                For y = 0 To bmp.Height - 1
                    For x = 0 To bmp.Width - 1
                        ' Transparent pixels are laid over white paper.
                        Dim c = bmp.GetPixel(x, y)
                        For Each v In {c.R, c.G, c.B}
                            sb.Append(ChrW(CInt(255 - c.A / 255 * (255 - v))))
                        Next
                    Next
                Next
                Return "<< /Type /XObject /Subtype /Image /Width " & bmp.Width & " /Height " & bmp.Height &
                    " /ColorSpace /DeviceRGB /BitsPerComponent 8 /Length " & sb.Length & " >>" & vbLf & "stream" & vbLf & sb.ToString & vbLf & "endstream"
            End Using
        End Function

        Friend Sub Write(fileName As String, pages As List(Of PgPage))
            ' Objects: 1 catalog, 2 page tree, 3-14 fonts, then per page its page, content and images.
            Dim objs As New List(Of String) From {"<< /Type /Catalog /Pages 2 0 R >>", Nothing}
            Dim fonts = String.Join(" ", FontNames.Select(Function(n, i) "/F" & i & " " & (i + 3) & " 0 R"))
            objs.AddRange(FontNames.Select(Function(n) "<< /Type /Font /Subtype /Type1 /BaseFont /" & n & " /Encoding /WinAnsiEncoding >>"))
            Dim kids As New List(Of String)
            For Each p In pages
                Dim pageNo = objs.Count + 1
                objs.Add(Nothing) : objs.Add(Nothing)
                Dim cs As New StringBuilder, images As New StringBuilder
                Dim h = p.H * 72
                For Each o In p.Ops
                    Select Case o.Kind
                        Case "F"c
                            cs.Append(Rgb(o.Color, "rg") & Num(o.X * 72) & " " & Num(h - (o.Y + o.H) * 72) & " " & Num(o.W * 72) & " " & Num(o.H * 72) & " re f" & vbLf)
                        Case "L"c
                            cs.Append(Rgb(o.Color, "RG") & Num(o.Pen * 72) & " w " & Num(o.X * 72) & " " & Num(h - o.Y * 72) & " m " &
                                      Num((o.X + o.W) * 72) & " " & Num(h - (o.Y + o.H) * 72) & " l S" & vbLf)
                        Case "I"c
                            objs.Add(ImageData(o.Image))
                            images.Append("/Im" & objs.Count & " " & objs.Count & " 0 R ")
                            cs.Append("q " & Num(o.W * 72) & " 0 0 " & Num(o.H * 72) & " " & Num(o.X * 72) & " " & Num(h - (o.Y + o.H) * 72) & " cm /Im" & objs.Count & " Do Q" & vbLf)
                        Case Else
                            Dim t = p.Subst(o.Text)
                            Dim ff = o.Font.FontFamily, st = o.Font.Style
                            Dim baseline = o.Y * 72 + o.Font.SizeInPoints * ff.GetCellAscent(st) / ff.GetEmHeight(st)
                            cs.Append("BT " & Rgb(o.Color, "rg") & "/F" & FontNo(o.Font) & " " & Num(o.Font.SizeInPoints) & " Tf 1 0 0 1 " &
                                      Num(p.TextX(o, t) * 72) & " " & Num(h - baseline) & " Tm " & PdfText(t) & " Tj ET" & vbLf)
                    End Select
                Next
                objs(pageNo - 1) = "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & Num(p.W * 72) & " " & Num(h) & "] /Contents " & (pageNo + 1) &
                    " 0 R /Resources << /Font << " & fonts & " >> /XObject << " & images.ToString & ">> >> >>"
                objs(pageNo) = "<< /Length " & cs.Length & " >>" & vbLf & "stream" & vbLf & cs.ToString & "endstream"
                kids.Add(pageNo & " 0 R")
            Next
            objs(1) = "<< /Type /Pages /Kids [" & String.Join(" ", kids) & "] /Count " & kids.Count & " >>"
            Dim pdf As New StringBuilder("%PDF-1.4" & vbLf)
            Dim offsets As New List(Of Integer)
            For i = 0 To objs.Count - 1
                offsets.Add(pdf.Length)
                pdf.Append((i + 1) & " 0 obj" & vbLf & objs(i) & vbLf & "endobj" & vbLf)
            Next
            Dim xref = pdf.Length
            pdf.Append("xref" & vbLf & "0 " & (objs.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
            For Each o In offsets
                pdf.Append(o.ToString("D10") & " 00000 n " & vbLf)
            Next
            pdf.Append("trailer" & vbLf & "<< /Size " & (objs.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
            IO.File.WriteAllBytes(fileName, pdf.ToString.Select(Function(c) CByte(AscW(c) And 255)).ToArray())
        End Sub
    End Module
End Namespace
