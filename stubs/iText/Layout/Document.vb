' Stand-in for iText's Document: collects tables and paragraphs and, on Close, draws them with PDFsharp.
Imports System.Collections.Generic
Imports System.Linq
Imports iText.Kernel.Pdf
Imports iText.Layout.Element
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports SharpPdf = PdfSharp.Pdf

Namespace Layout

    Public Class Document
        ''' <summary>
        ''' Text here is always DejaVu Sans at 10 points, unlike iText, whose default font is
        ''' Helvetica at 12 points.
        ''' </summary>
        Private Const FontSize As Double = 10
        Private Const LineHeight As Double = FontSize * 1.2
        Private Const Padding As Double = 2

        Private ReadOnly pdf As PdfDocument
        Private ReadOnly elements As New List(Of Object)
        Private marginTop As Single = 36, marginRight As Single = 36, marginBottom As Single = 36, marginLeft As Single = 36

        ' Drawing state while Close lays out the pages.
        Private output As SharpPdf.PdfDocument
        Private gfx As XGraphics
        Private font As XFont
        Private y As Double

        Public Sub New(ByVal pdfDoc As PdfDocument)
            pdf = pdfDoc
        End Sub

        ''' <summary>
        ''' Margins in points, in the order top, right, bottom, left.
        ''' </summary>
        Public Sub SetMargins(ByVal top As Single, ByVal right As Single, ByVal bottom As Single, ByVal left As Single)
            marginTop = top
            marginRight = right
            marginBottom = bottom
            marginLeft = left
        End Sub

        ''' <summary>
        ''' Nothing is laid out until Close in this stub, unlike iText's Document, which lays
        ''' elements out as they are added.
        ''' </summary>
        Public Function Add(ByVal table As Table) As Document
            elements.Add(table)
            Return Me
        End Function

        Public Function Add(ByVal paragraph As Paragraph) As Document
            elements.Add(paragraph)
            Return Me
        End Function

        ''' <summary>
        ''' Lays out everything added, top to bottom, onto as many pages as it needs and writes the PDF
        ''' to the writer's file.
        ''' </summary>
        Public Sub Close()
            If GlobalFontSettings.FontResolver Is Nothing Then
                GlobalFontSettings.FontResolver = New DejaVuFontResolver()
            End If
            font = New XFont("DejaVu Sans", FontSize)
            output = New SharpPdf.PdfDocument()
            Using output
                NewPage()
                For Each item In elements
                    If TypeOf item Is Table Then
                        DrawTable(DirectCast(item, Table))
                    Else
                        DrawParagraph(DirectCast(item, Paragraph))
                    End If
                Next
                gfx.Dispose()
                output.Save(pdf.Writer.Output, True)
            End Using
        End Sub

        Private ReadOnly Property Usable As Double
            Get
                Return pdf.PageSize.Width - marginLeft - marginRight
            End Get
        End Property

        Private ReadOnly Property Bottom As Double
            Get
                Return pdf.PageSize.Height - marginBottom
            End Get
        End Property

        Private Sub NewPage()
            If gfx IsNot Nothing Then gfx.Dispose()
            Dim page = output.AddPage()
            page.Width = XUnit.FromPoint(pdf.PageSize.Width)
            page.Height = XUnit.FromPoint(pdf.PageSize.Height)
            gfx = XGraphics.FromPdfPage(page)
            y = marginTop
        End Sub

        Private Sub DrawParagraph(ByVal paragraph As Paragraph)
            If y + LineHeight > Bottom AndAlso y > marginTop Then NewPage()
            ' A body paragraph is also only one line here, unlike iText, which wraps long text
            ' onto further lines.
            gfx.DrawString(paragraph.Text, font, XBrushes.Black, New XRect(marginLeft, y, Usable, LineHeight), XStringFormats.TopLeft)
            y += LineHeight
        End Sub

        Private Sub DrawTable(ByVal table As Table)
            Dim total = table.Widths.Sum()
            Dim widths = table.Widths.Select(Function(w) w / total * Usable).ToArray()
            Dim headerRows = SplitRows(table.HeaderCells, widths.Length)
            Dim headerHeight = headerRows.Sum(Function(r) RowHeight(r))
            If y + headerHeight > Bottom AndAlso y > marginTop Then NewPage()
            DrawRows(headerRows, widths)
            Dim bodyOnPage = False
            For Each row In SplitRows(table.Cells, widths.Length)
                Dim height = RowHeight(row)
                ' A row that does not fit goes to a new page under a repeated header, unless it is
                ' the first row under the header and so would not fit on any page.
                If y + height > Bottom AndAlso bodyOnPage Then
                    ' The whole row moves to the next page here, unlike iText, which can split a
                    ' tall row's cells between two pages.
                    NewPage()
                    DrawRows(headerRows, widths)
                End If
                DrawRow(row, widths, height)
                bodyOnPage = True
            Next
        End Sub

        Private Sub DrawRows(ByVal rows As List(Of List(Of Cell)), ByVal widths As Double())
            For Each row In rows
                DrawRow(row, widths, RowHeight(row))
            Next
        End Sub

        Private Sub DrawRow(ByVal row As List(Of Cell), ByVal widths As Double(), ByVal height As Double)
            Dim x As Double = marginLeft
            For c = 0 To row.Count - 1
                Dim cell = row(c)
                Dim box As New XRect(x, y, widths(c), height)
                If cell.Background IsNot Nothing Then
                    gfx.DrawRectangle(New XSolidBrush(XColor.FromArgb(cell.Background.R, cell.Background.G, cell.Background.B)), box)
                End If
                gfx.DrawRectangle(New XPen(XColors.Black, 0.5), box)
                Dim state = gfx.Save()
                gfx.IntersectClip(box)
                Dim lineY = y + Padding
                For Each paragraph In cell.Paragraphs
                    gfx.DrawString(paragraph.Text, font, XBrushes.Black, New XRect(x + Padding, lineY, widths(c) - 2 * Padding, LineHeight), XStringFormats.TopCenter)
                    lineY += LineHeight
                Next
                gfx.Restore(state)
                x += widths(c)
            Next
            y += height
        End Sub

        ''' <summary>
        ''' A paragraph is one line; text wider than its cell is clipped.
        ''' </summary>
        Private Shared Function RowHeight(ByVal row As List(Of Cell)) As Double
            Return Math.Max(1, row.Max(Function(cell) cell.Paragraphs.Count)) * LineHeight + 2 * Padding
        End Function

        Private Shared Function SplitRows(ByVal cells As List(Of Cell), ByVal columns As Integer) As List(Of List(Of Cell))
            Dim rows As New List(Of List(Of Cell))
            For i = 0 To cells.Count - 1 Step columns
                rows.Add(cells.Skip(i).Take(columns).ToList())
            Next
            Return rows
        End Function

    End Class

End Namespace
