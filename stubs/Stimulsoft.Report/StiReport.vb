' Stand-in for the Stimulsoft Reports library (StiReport and the types its callers name), which
' no registry here serves. It loads the report layout from ReportSource, repeats its data band
' for each row of the registered data, lays out A4 pages in centimetres, draws them with
' System.Drawing and shows them in a preview window. Only the members that the program calls.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports System.Xml

Namespace Stimulsoft.Report

    Public Enum StiReportUnitType
        Centimeters
    End Enum

    Public Enum StiReportLanguageType
        CSharp
    End Enum

    Public Class StiReport
        ' A4 in centimetres; the layout's rectangles are measured from the top left margin.
        Friend Const PageWidth As Single = 21.0!, PageHeight As Single = 29.7!, Margin As Single = 1.0!

        Private _reportSource As String
        Private ReadOnly pageTexts As New List(Of Components.StiText)
        Private ReadOnly bandTexts As New List(Of Components.StiText)
        Private band As RectangleF
        Private bandSource As String
        Private ReadOnly dataSets As New List(Of DataSet)

        Public Property EngineVersion As Engine.StiEngineVersion
        Public Property ReferencedAssemblies As String()
        Public Property ReportAlias As String
        Public Property ReportGuid As String
        Public Property ReportName As String
        Public Property ReportUnit As StiReportUnitType
        Public Property ScriptLanguage As StiReportLanguageType
        Public Property UseProgressInThread As Boolean
        Public ReadOnly Property ReportDataSources As New List(Of Design.StiReportDataSource)
        ''' <summary>The pages of the last Render, each the texts placed on it.</summary>
        Public ReadOnly Property RenderedPages As New List(Of List(Of Components.StiText))

        ''' <summary>The layout as saved XML: page-level Text components and one DataBand holding Text components.</summary>
        Public Property ReportSource As String
            Get
                Return _reportSource
            End Get
            Set(ByVal value As String)
                _reportSource = value
                pageTexts.Clear()
                bandTexts.Clear()
                Dim xml As New XmlDocument()
                xml.LoadXml(value)
                For Each node As XmlElement In xml.SelectNodes("//*[@type='Text']")
                    Dim t As New Components.StiText With {.Name = node.Name, .Text = node("Text")?.InnerText,
                        .Bounds = ParseRectangle(node("ClientRectangle").InnerText), .Centered = node("HorAlignment")?.InnerText = "Center"}
                    If node("Font") IsNot Nothing Then
                        Dim f As String() = node("Font").InnerText.Split(","c)
                        t.Font = New Font(f(0), Single.Parse(f(1), CultureInfo.InvariantCulture), If(f.Length > 2, CType([Enum].Parse(GetType(FontStyle), f(2)), FontStyle), FontStyle.Regular))
                    End If
                    If CType(node.ParentNode.ParentNode, XmlElement).GetAttribute("type") = "DataBand" Then bandTexts.Add(t) Else pageTexts.Add(t)
                Next
                Dim bandNode As XmlElement = xml.SelectSingleNode("//*[@type='DataBand']")
                If bandNode IsNot Nothing Then
                    band = ParseRectangle(bandNode("ClientRectangle").InnerText)
                    bandSource = bandNode("DataSourceName").InnerText
                End If
            End Set
        End Property

        Private Shared Function ParseRectangle(ByVal text As String) As RectangleF
            Dim v As Single() = text.Split(","c).Select(Function(s) Single.Parse(s, CultureInfo.InvariantCulture)).ToArray()
            Return New RectangleF(v(0), v(1), v(2), v(3))
        End Function

        Public Function GetComponentByName(ByVal componentName As String) As Components.StiText
            Return pageTexts.Concat(bandTexts).FirstOrDefault(Function(t) t.Name = componentName)
        End Function

        Public Sub RegData(ByVal dataSet As DataSet)
            If Not dataSets.Contains(dataSet) Then dataSets.Add(dataSet)
        End Sub

        Private Function FindTable(ByVal tableName As String) As DataTable
            For Each ds As DataSet In dataSets.Concat(ReportDataSources.Select(Function(s) TryCast(s.Item, DataSet)))
                If ds IsNot Nothing AndAlso ds.Tables.Contains(tableName) Then Return ds.Tables(tableName)
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Lays out the pages: the page-level texts on each page, then the data band once a row,
        ''' each text grown to fit its lines; a row that does not fit starts a new page.
        ''' </summary>
        Public Sub Render()
            RenderedPages.Clear()
            Dim page As List(Of Components.StiText) = NewPage()
            Dim y As Single = band.Y
            Dim table As DataTable = If(bandSource Is Nothing, Nothing, FindTable(bandSource))
            If table Is Nothing Then Exit Sub
            Using bmp As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(bmp)
                For Each row As DataRow In table.Rows
                    If row.RowState = DataRowState.Deleted Then Continue For
                    Dim placed As New List(Of Components.StiText)
                    Dim height As Single = band.Height
                    For Each t As Components.StiText In bandTexts
                        Dim c As Components.StiText = t.Clone()
                        c.Text = Regex.Replace(If(t.Text, ""), "\{(\w+)\.(\w+)\}",
                            Function(m) If(m.Groups(1).Value = table.TableName, row(m.Groups(2).Value).ToString(), m.Value))
                        c.Bounds.Height = Math.Max(t.Bounds.Height, TextHeight(g, c))
                        height = Math.Max(height, c.Bounds.Y + c.Bounds.Height)
                        placed.Add(c)
                    Next
                    If y + height > PageHeight - 2 * Margin AndAlso y > band.Y Then
                        page = NewPage()
                        y = band.Y
                    End If
                    For Each c As Components.StiText In placed
                        c.Bounds.Offset(Margin + band.X, Margin + y)
                        page.Add(c)
                    Next
                    y += height
                Next
            End Using
        End Sub

        Private Function NewPage() As List(Of Components.StiText)
            Dim page As New List(Of Components.StiText)
            For Each t As Components.StiText In pageTexts
                Dim c As Components.StiText = t.Clone()
                c.Bounds.Offset(Margin, Margin)
                page.Add(c)
            Next
            RenderedPages.Add(page)
            Return page
        End Function

        ''' <summary>The height in centimetres of a text's lines, blank ones included, at its width.</summary>
        Private Shared Function TextHeight(ByVal g As Graphics, ByVal t As Components.StiText) As Single
            Dim height As Single = 0
            Using font As Font = t.FontAt(96)
                For Each line As String In t.Text.Replace(vbCr, "").Split(ControlChars.Lf)
                    height += g.MeasureString(If(line = "", " ", line), font, New SizeF(t.Bounds.Width * 96 / 2.54!, 100000), t.Format()).Height
                Next
            End Using
            Return height / (96 / 2.54!)
        End Function

        ''' <summary>
        ''' One rendered page drawn on a white A4 bitmap at the given resolution, in pixels: libgdiplus
        ''' neither draws in millimetres nor scales fonts by a bitmap's resolution.
        ''' </summary>
        Friend Function PageImage(ByVal page As List(Of Components.StiText), ByVal dpi As Single) As Bitmap
            Dim scale As Single = dpi / 2.54!
            Dim bmp As New Bitmap(CInt(PageWidth * scale), CInt(PageHeight * scale))
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
                For Each t As Components.StiText In page
                    Dim r As RectangleF = t.Bounds
                    Using font As Font = t.FontAt(dpi)
                        g.DrawString(t.Text, font, Brushes.Black, New RectangleF(r.X * scale, r.Y * scale, r.Width * scale, r.Height * scale), t.Format())
                    End Using
                Next
            End Using
            Return bmp
        End Function

        ''' <summary>Renders when nothing is rendered yet, then shows the pages in a preview window.</summary>
        Public Sub Show(ByVal dialogWindow As Boolean)
            If RenderedPages.Count = 0 Then Render()
            Dim preview As New StiPreviewForm(Me)
            If dialogWindow Then
                preview.ShowDialog()
                preview.Dispose()
            Else
                preview.Show()
            End If
        End Sub

        Public Sub ResetRenderedState()
            RenderedPages.Clear()
        End Sub
    End Class

    ''' <summary>The preview window: the rendered pages one under another.</summary>
    Friend Class StiPreviewForm
        Inherits Form

        Public Sub New(ByVal report As StiReport)
            Me.Text = "پیش نمایش چاپ"
            Me.RightToLeft = RightToLeft.Yes
            Me.RightToLeftLayout = True
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.Size = New Size(860, 720)
            Dim pages As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .FlowDirection = FlowDirection.TopDown, .WrapContents = False, .BackColor = Color.Gray}
            For Each page As List(Of Components.StiText) In report.RenderedPages
                Dim image As Bitmap = report.PageImage(page, 96)
                pages.Controls.Add(New PictureBox With {.Image = image, .Size = image.Size, .Margin = New Padding(10)})
            Next
            Me.Controls.Add(pages)
        End Sub
    End Class

End Namespace

Namespace Stimulsoft.Report.Engine
    Public Enum StiEngineVersion
        EngineV2
    End Enum
End Namespace

Namespace Stimulsoft.Report.Design
    ''' <summary>A data set that the report reads by name.</summary>
    Public Class StiReportDataSource
        Public Property Name As String
        Public Property Item As Object

        Public Sub New(ByVal name As String, ByVal item As Object)
            Me.Name = name
            Me.Item = item
        End Sub
    End Class
End Namespace

Namespace Stimulsoft.Report.Components
    ''' <summary>A text of the layout: its bounds in centimetres, drawn right to left in its font.</summary>
    Public Class StiText
        Public Property Text As String
        Public Property Font As Font = New Font("Tahoma", 10)
        Friend Name As String
        Friend Bounds As RectangleF
        Friend Centered As Boolean

        Friend Function Clone() As StiText
            Return CType(MemberwiseClone(), StiText)
        End Function

        Friend Function FontAt(ByVal dpi As Single) As Font
            Return New Font(Font.FontFamily, Font.SizeInPoints * dpi / 72, Font.Style, GraphicsUnit.Pixel)
        End Function

        Friend Function Format() As StringFormat
            Return New StringFormat(StringFormatFlags.DirectionRightToLeft) With {.Alignment = If(Centered, StringAlignment.Center, StringAlignment.Near)}
        End Function
    End Class
End Namespace
