Imports DocumentFormat.OpenXml.Packaging
Imports Stimulsoft.Report.Components

''' <summary>
''' Checks printing and exporting through StiReport1. FilledForm fills the header fields and two
''' questions. Print tests read the preview from DialogWatch's callback, export tests answer the
''' save dialog with SaveAs, and PDFsharp and the Open XML SDK read the files back.
''' </summary>
Public Class ReportTests
    Private Shared Function FilledForm() As Form1
        Dim form As Form1 = NewForm()
        form.Txt_darss.Text = "ریاضی"
        form.Txt_reshte.Text = "تجربی"
        form.Txt_paye.Text = "دهم"
        form.Txt_modat.Text = "90"
        form.Txt_dabir.Text = "احمدی"
        AddQuestion(form, "سوال اول", 2D, 3)
        AddQuestion(form, "سوال دوم", 1.5D)
        Return form
    End Function

    Private Shared Function RenderedTexts(ByVal form As Form1) As String()
        Return form.StiReport1.RenderedPages.SelectMany(Function(p) p).Select(Function(t) t.Text.Trim()).ToArray()
    End Function

    ''' <summary>Types the path into the save dialog's file name box and presses Save.</summary>
    Private Shared Function SaveAs(ByVal file As String) As Action(Of Form)
        Return Sub(dialog)
                   ' The file name box is the combo box with an editable drop-down. The dialog
                   ' must be made of ordinary controls with a button captioned Save.
                   dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                   dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
               End Sub
    End Function

    Private Shared Function NewFile(ByVal extension As String) As String
        ' GUID format N gives 32 hex digits with no hyphens, so each call names a new file.
        Return Path.Combine(Folder, Guid.NewGuid().ToString("N") & extension)
    End Function

    <Fact>
    Public Sub PrintShowsThePreviewWithTheHeaderAndEveryQuestion()
        Dim form As Form1 = FilledForm()
        Dim pages As Integer = 0, texts As String() = Nothing
        Using watch As New DialogWatch(Sub(preview)
                                           ' Each rendered page is one PictureBox inside the
                                           ' preview's first control.
                                           pages = preview.Controls(0).Controls.OfType(Of PictureBox)().Count()
                                           texts = RenderedTexts(form)
                                           preview.Close()
                                       End Sub)
            form.ToolStripButton2.PerformClick()
        End Using
        Assert.Equal(1, pages)
        Assert.Contains("نام درس: ریاضی", texts)
        Assert.Contains("رشته: تجربی", texts)
        Assert.Contains("پایه: دهم", texts)
        Assert.Contains("90 دقیقه", texts)
        Assert.Contains("سوال اول", texts)
        Assert.Contains("سوال دوم", texts)
        ' Once the preview closes, the rendered pages must be empty, so the next Show renders
        ' again from the current data.
        Assert.Empty(form.StiReport1.RenderedPages)
        form.Close()
    End Sub

    <Fact>
    Public Sub PdfExportWritesAPageForEachRenderedPage()
        Dim form As Form1 = FilledForm()
        For i As Integer = 1 To 30
            ' Thirty more questions of two lines each must overflow one A4 page.
            AddQuestion(form, "سوال " & i, 1D, 2)
        Next
        Dim file As String = NewFile(".pdf")
        Using watch As New DialogWatch(SaveAs(file))
            form.ToolStripMenuItem2.PerformClick()
        End Using
        ' Rendering again gives the page count for the same data that the export used.
        form.StiReport1.Render()
        Dim rendered As Integer = form.StiReport1.RenderedPages.Count
        Assert.True(rendered > 1)
        Assert.Contains("سوال 30", RenderedTexts(form))
        Using pdf As PdfSharp.Pdf.PdfDocument = PdfSharp.Pdf.IO.PdfReader.Open(file, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
            Assert.Equal(rendered, pdf.PageCount)
        End Using
        form.Close()
    End Sub

    <Fact>
    Public Sub WordExportWritesTheHeaderAndTheQuestionsInOrder()
        Dim form As Form1 = FilledForm()
        Dim file As String = NewFile(".docx")
        Using watch As New DialogWatch(SaveAs(file))
            form.ToolStripMenuItem3.PerformClick()
        End Using
        Using word As WordprocessingDocument = WordprocessingDocument.Open(file, False)
            Dim paragraphs As List(Of String) = word.MainDocumentPart.Document.Body.Elements(Of DocumentFormat.OpenXml.Wordprocessing.Paragraph)().Select(Function(p) p.InnerText).ToList()
            ' IndexOf needs a paragraph whose whole text equals the string and takes the first
            ' such paragraph. A result of -1 means the string is missing.
            Dim order As Integer() = {"اداره آموزش و پرورش شهرستان", "نام درس: ریاضی", "احمدی", "سوال اول", "سوال دوم"}.Select(Function(t) paragraphs.IndexOf(t)).ToArray()
            Assert.DoesNotContain(-1, order)
            ' The indices must already be ascending: the header texts first, then the questions in
            ' order.
            Assert.Equal(order.OrderBy(Function(i) i), order)
        End Using
        form.Close()
    End Sub

    <Fact>
    Public Sub PrintAfterAnExportShowsTheCurrentQuestions()
        Dim form As Form1 = FilledForm()
        Using watch As New DialogWatch(SaveAs(NewFile(".pdf")))
            form.ToolStripMenuItem2.PerformClick()
        End Using
        ' StiReport.Show renders only when no pages are left, so pages kept from the export would
        ' hide this question.
        AddQuestion(form, "سوال سوم", 1D)
        Dim texts As String() = Nothing
        Using watch As New DialogWatch(Sub(preview)
                                           texts = RenderedTexts(form)
                                           preview.Close()
                                       End Sub)
            form.ToolStripButton2.PerformClick()
        End Using
        Assert.Contains("سوال سوم", texts)
        form.Close()
    End Sub

    <Fact>
    Public Sub AnEmptyGridOrACancelledDialogWritesNothing()
        Dim form As Form1 = NewForm()
        ' While the grid is empty, print, PDF export and Word export each give the same message.
        For Each item As ToolStripItem In {form.ToolStripButton2, form.ToolStripMenuItem2, form.ToolStripMenuItem3}
            Using watch As New DialogWatch(AddressOf Close)
                item.PerformClick()
                Assert.Equal("فاقد اطلاعات", watch.Message)
            End Using
        Next
        ' Counting the files first shows below that the closed dialogs wrote nothing.
        Dim before As Integer = Directory.GetFiles(Folder).Length
        AddQuestion(form, "سوال", 1D)
        For Each item As ToolStripItem In {form.ToolStripMenuItem2, form.ToolStripMenuItem3}
            Using watch As New DialogWatch(AddressOf Close)
                item.PerformClick()
                ' The seen window's non-public owner field, read by reflection, must be a
                ' SaveFileDialog. This proves that a save dialog was the window that opened.
                Assert.IsType(Of SaveFileDialog)(watch.Seen.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(watch.Seen))
            End Using
        Next
        Assert.Equal(before, Directory.GetFiles(Folder).Length)
        form.Close()
    End Sub
End Class
