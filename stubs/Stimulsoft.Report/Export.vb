' Stand-in for the Stimulsoft Reports library's PDF and Word 2007 export services: the PDF is
' written with PDFsharp, a page image a rendered page; the .docx with the Open XML SDK, the
' rendered texts as right-to-left paragraphs in page order.
Imports System.Drawing.Imaging
Imports System.IO
Imports DocumentFormat.OpenXml.Packaging
Imports DocumentFormat.OpenXml.Wordprocessing
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Namespace Stimulsoft.Report.Export

    Public Class StiPdfExportService
        ''' <summary>
        ''' Pages end up only as pixels here. Stimulsoft's own PDF export writes text as text and
        ''' uses the report's page size, not a fixed A4.
        ''' </summary>
        Public Sub ExportPdf(ByVal report As StiReport, ByVal fileName As String)
            Using document As New PdfDocument()
                For Each page As List(Of Components.StiText) In report.RenderedPages
                    Dim pdfPage As PdfPage = document.AddPage()
                    pdfPage.Width = XUnit.FromCentimeter(StiReport.PageWidth)
                    pdfPage.Height = XUnit.FromCentimeter(StiReport.PageHeight)
                    Using image As Bitmap = report.PageImage(page, 200), stream As New MemoryStream()
                        image.Save(stream, ImageFormat.Png)
                        stream.Position = 0
                        Using gfx As XGraphics = XGraphics.FromPdfPage(pdfPage), pageImage As XImage = XImage.FromStream(stream)
                            gfx.DrawImage(pageImage, 0, 0, pdfPage.Width.Point, pdfPage.Height.Point)
                        End Using
                    End Using
                Next
                document.Save(fileName)
            End Using
        End Sub
    End Class

    Public Class StiWord2007ExportService
        ''' <summary>
        ''' Positions are dropped here. Stimulsoft's own Word export keeps the page layout.
        ''' </summary>
        Public Sub ExportWord(ByVal report As StiReport, ByVal fileName As String)
            Using document As WordprocessingDocument = WordprocessingDocument.Create(fileName, DocumentFormat.OpenXml.WordprocessingDocumentType.Document)
                Dim body As New Body()
                For p As Integer = 0 To report.RenderedPages.Count - 1
                    If p > 0 Then body.Append(New Paragraph(New Run(New Break() With {.Type = BreakValues.Page})))
                    For Each t As Components.StiText In report.RenderedPages(p)
                        Dim run As New Run(New RunProperties(New RightToLeftText()))
                        Dim lines As String() = t.Text.Replace(vbCr, "").Split(ControlChars.Lf)
                        For i As Integer = 0 To lines.Length - 1
                            If i > 0 Then run.Append(New Break())
                            run.Append(New Text(lines(i)) With {.Space = DocumentFormat.OpenXml.SpaceProcessingModeValues.Preserve})
                        Next
                        Dim properties As New ParagraphProperties(New BiDi())
                        If t.Centered Then properties.Append(New Justification() With {.Val = JustificationValues.Center})
                        body.Append(New Paragraph(properties, run))
                    Next
                Next
                document.AddMainDocumentPart().Document = New Document(body)
            End Using
        End Sub
    End Class

End Namespace
