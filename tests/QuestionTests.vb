''' <summary>
''' Drives question handling on Form1. AddQuestion enters a text and a mark, and the tests check the
''' azmoon IDs, the grid, the count and total labels, deleting, clearing and the refusal messages.
''' </summary>
Public Class QuestionTests
    Private Shared Function Ids(ByVal form As Form1) As Integer()
        Return form.DataSet1.azmoon.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("ID"))).ToArray()
    End Function

    <Fact>
    Public Sub AddingQuestionsNumbersThemAndSumsTheirMarks()
        Dim form As Form1 = NewForm()
        ' The third argument, 2, appears below as Line_count 2 and as three line breaks appended
        ' to the stored text.
        AddQuestion(form, "سوال اول", 1.25D, 2)
        AddQuestion(form, "سوال دوم", 0.5D)
        Assert.Equal({1, 2}, Ids(form))
        Assert.Equal({1, 2}, form.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CInt(r.Cells("ID_rows").Value)).ToArray())
        Assert.Equal("2", form.Label_tedad.Text)
        ' 1.25 + 0.5 = 1.75, written with a dot as the decimal separator.
        Assert.Equal("1.75", form.Label_nomre.Text)
        Assert.Equal("سوال اول" & vbNewLine & vbNewLine & vbNewLine, form.DataSet1.azmoon.Rows(0)("matn"))
        Assert.Equal(2, form.DataSet1.azmoon.Rows(0)("Line_count"))
        ' After a question is added, the text and the mark are reset for the next one.
        Assert.Equal("", form.Txt_matn.Text)
        Assert.Equal(0D, form.Numeric_barom.Value)
        form.Close()
    End Sub

    <Fact>
    Public Sub DeletingTheSelectedQuestionRenumbersTheRest()
        Dim form As Form1 = NewForm()
        AddQuestion(form, "یک", 1D)
        AddQuestion(form, "دو", 2D)
        AddQuestion(form, "سه", 3D)
        ' A cell of the second row selects the question with mark 2. After it is deleted, the IDs
        ' are 1 and 2 and the total is 1 + 3 = 4.
        form.DataGridView1.CurrentCell = form.DataGridView1.Rows(1).Cells(1)
        form.ToolStripButton3.PerformClick()
        Assert.Equal({1, 2}, Ids(form))
        ' Trim drops the line breaks that are added to stored texts.
        Assert.Equal({"یک", "سه"}, form.DataSet1.azmoon.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("matn")).Trim()).ToArray())
        Assert.Equal("2", form.Label_tedad.Text)
        Assert.Equal("4", form.Label_nomre.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub ClearingAllLeavesNoQuestionsAndZeroTotals()
        Dim form As Form1 = NewForm()
        AddQuestion(form, "یک", 1D)
        AddQuestion(form, "دو", 2D)
        form.ToolStripButton5.PerformClick()
        Assert.Equal(0, form.DataGridView1.RowCount)
        Assert.Equal("0", form.Label_tedad.Text)
        Assert.Equal("0", form.Label_nomre.Text)
        form.Close()
    End Sub

    <Theory>
    <InlineData("  ", 1, "متن سوال را وارد کنید")>
    <InlineData("سوال", 0, "بارم را وارد کنید")>
    Public Sub AQuestionWithoutTextOrMarkIsRefused(ByVal text As String, ByVal mark As Integer, ByVal message As String)
        Dim form As Form1 = NewForm()
        Using watch As New DialogWatch(AddressOf Close)
            AddQuestion(form, text, mark)
            Assert.Equal(message, watch.Message)
        End Using
        ' A refused question adds no row.
        Assert.Equal(0, form.DataSet1.azmoon.Rows.Count)
        Assert.Equal("0", form.Label_tedad.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub DeletingFromAnEmptyGridSaysThereIsNothing()
        Dim form As Form1 = NewForm()
        Using watch As New DialogWatch(AddressOf Close)
            form.ToolStripButton3.PerformClick()
            Assert.Equal("فاقد اطلاعات", watch.Message)
        End Using
        form.Close()
    End Sub
End Class
