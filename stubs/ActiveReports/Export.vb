' Stand-in for the exporters of DataDynamics.ActiveReports (Excel, PDF, text, HTML, TIFF), written
' from the program's calls; not the vendor's code. Each writes a Document's pages to a file in the
' plainest form of its format.
Imports System.Globalization
Imports System.IO
Imports DataDynamics.ActiveReports.Document

Namespace DataDynamics.ActiveReports.Export

    Friend Module ExportHelpers
        ''' <summary>The pages to write; a report never run gives one blank page.</summary>
        Friend Function PagesOf(ByVal document As Global.DataDynamics.ActiveReports.Document.Document) As List(Of Page)
            If document IsNot Nothing AndAlso document.Pages.Count > 0 Then Return document.Pages
            Return New List(Of Page) From {New Page(8.5F, 11)}
        End Function

        Friend Function Inv(ByVal value As Single) As String
            Return value.ToString("0.###", CultureInfo.InvariantCulture)
        End Function
    End Module

End Namespace

Namespace DataDynamics.ActiveReports.Export.Xls
    ''' <summary>Writes an Excel 2003 XML workbook (SpreadsheetML): a row a printed line, a column a left position.</summary>
    Public Class XlsExport
        Inherits System.ComponentModel.Component
        Public Property Tweak As Integer

        Public Sub Export(ByVal document As Global.DataDynamics.ActiveReports.Document.Document, ByVal fileName As String)
            Const ns = "urn:schemas-microsoft-com:office:spreadsheet"
            Dim pages = PagesOf(document), lefts As New List(Of Single)
            For Each p In pages
                For Each it In p.Items
                    If Not lefts.Contains(it.X) Then lefts.Add(it.X)
                Next
            Next
            lefts.Sort()
            Using w = System.Xml.XmlWriter.Create(fileName, New System.Xml.XmlWriterSettings With {.Indent = True})
                w.WriteProcessingInstruction("mso-application", "progid=""Excel.Sheet""")
                w.WriteStartElement("Workbook", ns)
                w.WriteAttributeString("xmlns", "ss", Nothing, ns)
                w.WriteStartElement("Worksheet")
                w.WriteAttributeString("ss", "Name", ns, "Report")
                w.WriteStartElement("Table")
                For Each p In pages
                    For Each line In p.Lines()
                        w.WriteStartElement("Row")
                        For Each it In line
                            Dim n As Double, isNumber = Double.TryParse(it.Text, NumberStyles.Float, CultureInfo.InvariantCulture, n)
                            w.WriteStartElement("Cell")
                            w.WriteAttributeString("ss", "Index", ns, CStr(lefts.IndexOf(it.X) + 1))
                            w.WriteStartElement("Data")
                            w.WriteAttributeString("ss", "Type", ns, If(isNumber, "Number", "String"))
                            w.WriteString(If(isNumber, n.ToString(CultureInfo.InvariantCulture), it.Text))
                            w.WriteEndElement()
                            w.WriteEndElement()
                        Next
                        w.WriteEndElement()
                    Next
                Next
                w.WriteEndDocument()
            End Using
        End Sub
    End Class
End Namespace

Namespace DataDynamics.ActiveReports.Export.Pdf
    ''' <summary>Writes a PDF 1.4 file: a PDF page a report page, its texts in Helvetica where they were printed.</summary>
    Public Class PdfExport
        Public Sub Export(ByVal document As Global.DataDynamics.ActiveReports.Document.Document, ByVal fileName As String)
            Dim pages = PagesOf(document), out As New MemoryStream, offsets As New List(Of Long)
            Dim write = Sub(s As String)
                            For Each ch In s
                                out.WriteByte(CByte(If(AscW(ch) < 256, AscW(ch), AscW("?"c))))
                            Next
                        End Sub
            Dim obj = Sub(body As String)
                          offsets.Add(out.Position)
                          write(offsets.Count & " 0 obj" & vbLf & body & vbLf & "endobj" & vbLf)
                      End Sub
            write("%PDF-1.4" & vbLf)
            Dim kids As New System.Text.StringBuilder
            For i = 0 To pages.Count - 1
                kids.Append(5 + 2 * i & " 0 R ")
            Next
            obj("<< /Type /Catalog /Pages 2 0 R >>")
            obj("<< /Type /Pages /Kids [" & kids.ToString() & "] /Count " & pages.Count & " >>")
            obj("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>")
            obj("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica-Bold /Encoding /WinAnsiEncoding >>")
            For Each p In pages
                Dim content As New System.Text.StringBuilder
                For Each it In p.Items
                    ' Right-aligned texts are placed by an average Helvetica width of half an em.
                    Dim x = If(it.AlignRight, (it.X + it.Width) * 72 - it.Text.Length * it.Size * 0.5F, it.X * 72)
                    Dim y = (p.Height - it.Y) * 72 - it.Size
                    content.Append("BT /F" & If(it.Bold, 2, 1) & " " & Inv(it.Size) & " Tf " & Inv(x) & " " & Inv(y) & " Td (")
                    content.Append(it.Text.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")).Append(") Tj ET" & vbLf)
                Next
                obj("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & Inv(p.Width * 72) & " " & Inv(p.Height * 72) & "] /Resources << /Font << /F1 3 0 R /F2 4 0 R >> >> /Contents " & offsets.Count + 2 & " 0 R >>")
                obj("<< /Length " & content.Length & " >>" & vbLf & "stream" & vbLf & content.ToString() & vbLf & "endstream")
            Next
            Dim xref = out.Position
            write("xref" & vbLf & "0 " & offsets.Count + 1 & vbLf & "0000000000 65535 f " & vbLf)
            For Each o In offsets
                write(o.ToString("0000000000") & " 00000 n " & vbLf)
            Next
            write("trailer" & vbLf & "<< /Size " & offsets.Count + 1 & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
            File.WriteAllBytes(fileName, out.ToArray())
        End Sub
    End Class
End Namespace

Namespace DataDynamics.ActiveReports.Export.Text
    ''' <summary>Writes plain text (UTF-8): a line a printed line, texts spaced out by their positions.</summary>
    Public Class TextExport
        Private Const CharsPerInch As Single = 12

        Public Sub Export(ByVal document As Global.DataDynamics.ActiveReports.Document.Document, ByVal fileName As String)
            Dim sb As New System.Text.StringBuilder
            For Each p In PagesOf(document)
                Dim x0 = Single.MaxValue
                For Each it In p.Items
                    x0 = Math.Min(x0, it.X)
                Next
                For Each line In p.Lines()
                    Dim s = ""
                    For Each it In line
                        Dim col = CInt(((If(it.AlignRight, it.X + it.Width, it.X)) - x0) * CharsPerInch) - If(it.AlignRight, it.Text.Length, 0)
                        s = s.PadRight(Math.Max(col, If(s = "", 0, s.Length + 1))) & it.Text
                    Next
                    sb.AppendLine(s.TrimEnd())
                Next
                sb.AppendLine()
            Next
            File.WriteAllText(fileName, sb.ToString())
        End Sub
    End Class
End Namespace

Namespace DataDynamics.ActiveReports.Export.Html
    ''' <summary>Writes one HTML page holding the report's pages, each text placed where it was printed.</summary>
    Public Class HtmlExport
        Public Sub Export(ByVal document As Global.DataDynamics.ActiveReports.Document.Document, ByVal fileName As String)
            Dim sb As New System.Text.StringBuilder("<!DOCTYPE html>" & vbLf & "<html><head><meta charset=""utf-8""><title>Report</title></head><body style=""background:#ccc"">" & vbLf)
            For Each p In PagesOf(document)
                sb.Append("<div style=""position:relative;background:#fff;margin:10px;width:" & Inv(p.Width) & "in;height:" & Inv(p.Height) & "in"">" & vbLf)
                For Each it In p.Items
                    sb.Append("<div style=""position:absolute;white-space:nowrap;overflow:hidden;font-family:Arial;left:" & Inv(it.X) & "in;top:" & Inv(it.Y) & "in;width:" & Inv(it.Width) & "in;font-size:" & Inv(it.Size) & "pt" & If(it.Bold, ";font-weight:bold", "") & If(it.AlignRight, ";text-align:right", "") & """>")
                    sb.Append(System.Net.WebUtility.HtmlEncode(it.Text)).Append("</div>" & vbLf)
                Next
                sb.Append("</div>" & vbLf)
            Next
            sb.Append("</body></html>" & vbLf)
            File.WriteAllText(fileName, sb.ToString())
        End Sub
    End Class
End Namespace

Namespace DataDynamics.ActiveReports.Export.Tiff
    ''' <summary>Writes a TIFF image of the pages as drawn on screen, at 96 dots an inch, one under
    ''' another (Mono's GDI+ cannot add frames to a TIFF).</summary>
    Public Class TiffExport
        Public Sub Export(ByVal document As Global.DataDynamics.ActiveReports.Document.Document, ByVal fileName As String)
            Const Dpi As Single = 96
            Dim pages = PagesOf(document), height = 0
            For Each p In pages
                height += CInt(p.Height * Dpi)
            Next
            ' The real TiffExport writes a multi-page TIFF with one frame for each page. This stub
            ' writes a single image as wide as the first page, with the pages stacked one under
            ' another.
            Using bmp As New Bitmap(CInt(pages(0).Width * Dpi), height, Imaging.PixelFormat.Format24bppRgb)
                bmp.SetResolution(Dpi, Dpi)
                Using g = Graphics.FromImage(bmp)
                    Dim top = 0
                    For Each p In pages
                        p.Draw(g, 0, top, Dpi)
                        If top > 0 Then g.DrawLine(Pens.Gray, 0, top, bmp.Width, top)
                        top += CInt(p.Height * Dpi)
                    Next
                End Using
                bmp.Save(fileName, Imaging.ImageFormat.Tiff)
            End Using
        End Sub
    End Class
End Namespace
