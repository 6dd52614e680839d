' Builds an exam sheet: questions are typed in, each with a score and a count of blank answer
' lines, and added as rows to the azmoon table of DataSet1, which DataGridView1 lists. After each
' add, delete or clear, datagrid_radif renumbers the grid and refreshes the row count and score
' total labels. Three outputs fill the same header text components of StiReport1 from the form's
' text boxes: a print preview, a PDF export and a Word export. The two exports also register
' DataSet1, render, save to a chosen path and reset the rendered state so the next output renders
' again.
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Components

Public Class Form1

    ''' <summary>
    ''' Renumbers the ID_rows cell of every grid row as 1 to N by position, so the numbers stay
    ''' gapless after any row is removed. It then sums the barom column of the table itself, not the
    ''' grid; for scores 2 and 3.5 the total label shows 5.5.
    ''' </summary>
    Sub datagrid_radif()
        Dim i As Integer
        Dim total_barom As Double
        For i = 0 To (DataGridView1.RowCount - 1)
            DataGridView1.Rows(i).Cells("ID_rows").Value = i + 1
        Next
        total_barom = 0
        ' Compute returns DBNull when the table has no rows, so the total stays 0 rather than
        ' failing the conversion.
        If IsDBNull(DataSet1.azmoon.Compute("sum(barom)", "")) = False Then
            total_barom = DataSet1.azmoon.Compute("sum(barom)", "")
        End If
        Label_nomre.Text = total_barom.ToString
        Label_tedad.Text = DataGridView1.RowCount.ToString
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Comparing a string to Nothing in Visual Basic is also true for an empty string, so empty
        ' question text is rejected.
        If Txt_matn.TrimText = Nothing Then
            MsgBox("متن سوال را وارد کنید", MsgBoxStyle.Information, "پیام")
            Exit Sub
        End If

        ' A Decimal compared to Nothing is compared to 0, so a score of zero is rejected as if it
        ' were missing.
        If Numeric_barom.Value = Nothing Then
            MsgBox("بارم را وارد کنید", MsgBoxStyle.Information, "پیام")
            Exit Sub
        End If

        Dim i As Integer
        Dim matn As String
        matn = Txt_matn.Text
        ' The loop runs from 0 through the chosen count inclusive, so a line count of 2 appends
        ' three line breaks to the question text, leaving answer space under it in the report.
        For i = 0 To Convert.ToInt32(Numeric_line.Value)
            matn += vbNewLine
        Next

        ' The first value is always passed as 1; the visible numbering comes from datagrid_radif,
        ' which runs right after.
        DataSet1.azmoon.AddazmoonRow(1, matn, Convert.ToDouble(Numeric_barom.Value), Convert.ToInt32(Numeric_line.Value))

        Call datagrid_radif()

        Txt_matn.Text = ""
        Numeric_barom.Value = Nothing
        ' Assigning Nothing to the Decimal Value sets both numeric boxes back to 0, ready for the
        ' next question.
        Numeric_line.Value = Nothing
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If Me.DataGridView1.RowCount = 0 Then
            MsgBox("فاقد اطلاعات", MsgBoxStyle.Information, "پیام")
            Exit Sub
        End If

        Dim txt_st As StiText

        ' Each lookup is cast to StiText and its Text overwritten on the report object itself, so
        ' these values stay in the template until they are set again.
        txt_st = StiReport1.GetComponentByName("Text_edare")
        txt_st.Text = Txt_edare.Text

        txt_st = StiReport1.GetComponentByName("Text_madrase")
        txt_st.Text = Txt_madrase.Text

        txt_st = StiReport1.GetComponentByName("Text_dars")
        txt_st.Text = "نام درس: " & Txt_darss.Text

        txt_st = StiReport1.GetComponentByName("Text_reshte")
        txt_st.Text = "رشته: " & Txt_reshte.Text

        txt_st = StiReport1.GetComponentByName("Text_date")
        txt_st.Text = Txt_date.Text

        txt_st = StiReport1.GetComponentByName("Text_time")
        txt_st.Text = Txt_time.Text

        txt_st = StiReport1.GetComponentByName("Text_modat")
        txt_st.Text = Txt_modat.Text & " دقیقه"

        txt_st = StiReport1.GetComponentByName("Text_dabir")
        txt_st.Text = Txt_dabir.Text

        txt_st = StiReport1.GetComponentByName("Text_paye")
        txt_st.Text = "پایه: " & Txt_paye.Text

        StiReport1.Show(True)
        StiReport1.ResetRenderedState()

        ' ثابت ماندن در فرمها 
        edare_name = Txt_edare.Text
        madrase_name = Txt_madrase.Text
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If Me.DataGridView1.RowCount = 0 Then
            MsgBox("فاقد اطلاعات", MsgBoxStyle.Information, "پیام")
            Exit Sub
        End If
        ' RemoveCurrent deletes the row the binding source points at, which follows the grid's
        ' current row.
        AzmoonBindingSource.RemoveCurrent()
        'بازسازی ای دی ها 
        Call datagrid_radif()
    End Sub

    ''' <summary>
    ''' Bound to both the time and date boxes, Enter is turned into a Tab: SuppressKeyPress keeps
    ''' the key from reaching the box and ProcessTabKey(True) moves focus to the next control.
    ''' </summary>
    Private Sub MaskedTextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt_time.KeyDown, Txt_date.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.ProcessTabKey(True)
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Txt_edare.Text = edare_name
        Txt_madrase.Text = madrase_name
    End Sub

    ' حذف کردن همه سوالات
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Clearing the table removes every question; datagrid_radif then reports a total of 0 from
        ' the DBNull branch.
        DataSet1.azmoon.Clear()

        Call datagrid_radif()
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Dim about As New AboutBox1
        about.ShowDialog()
    End Sub


    '--------------------------------------------------------------------------
    '----------------------------خروجی پی دی اف------------------------------
    '--------------------------------------------------------------------------

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If Me.DataGridView1.RowCount = 0 Then
            MsgBox("فاقد اطلاعات", MsgBoxStyle.Information, "پیام")
            Exit Sub
        End If

        Dim txt_st As StiText
        txt_st = StiReport1.GetComponentByName("Text_edare")
        txt_st.Text = Txt_edare.Text

        txt_st = StiReport1.GetComponentByName("Text_madrase")
        txt_st.Text = Txt_madrase.Text

        txt_st = StiReport1.GetComponentByName("Text_dars")
        txt_st.Text = "نام درس: " & Txt_darss.Text

        txt_st = StiReport1.GetComponentByName("Text_reshte")
        txt_st.Text = "رشته: " & Txt_reshte.Text

        txt_st = StiReport1.GetComponentByName("Text_date")
        txt_st.Text = Txt_date.Text

        txt_st = StiReport1.GetComponentByName("Text_time")
        txt_st.Text = Txt_time.Text

        txt_st = StiReport1.GetComponentByName("Text_modat")
        txt_st.Text = Txt_modat.Text & " دقیقه"

        txt_st = StiReport1.GetComponentByName("Text_dabir")
        txt_st.Text = Txt_dabir.Text

        txt_st = StiReport1.GetComponentByName("Text_paye")
        txt_st.Text = "پایه: " & Txt_paye.Text

        ' Text10's font is changed only in the two export handlers; the print preview uses
        ' whatever font Text10 currently has.
        Dim myfont As New Font("b nazanin", 12)
        txt_st = StiReport1.GetComponentByName("Text10")
        txt_st.Font = myfont

        Dim fil_save As New SaveFileDialog()

        fil_save.FileName = "PDF Files"
        fil_save.Filter = "PDF File (*.pdf , *.PDF)|*.pdf ;*.PDF"
        fil_save.Title = "مسیر ذخیره سازی را مشخص کنید"

        ' Cancelling here exits without rendering, but the header texts and font above have
        ' already been written into StiReport1.
        If Not fil_save.ShowDialog() = DialogResult.OK Then Exit Sub

        ' ایجاد نمایه جدید از گزارشها
        Dim pdf_export As New Stimulsoft.Report.Export.StiPdfExportService

        ' ثبت منبع گزارشها جهت اتصال به اطلاعات گزارش
        StiReport1.RegData(DataSet1)

        ' ایجاد گزارش
        StiReport1.Render()

        ' ذخیره گزارشها 
        pdf_export.ExportPdf(StiReport1, fil_save.FileName)
        ' As after the print, the next print or export renders again with the current text and rows.
        StiReport1.ResetRenderedState()

        ' The /select switch opens Explorer on the folder with the saved file highlighted.
        Process.Start("explorer.exe", "/select," & fil_save.FileName)
    End Sub

    ''' <summary>
    ''' Same steps as the PDF export, with a Word 2007 export service and a .docx filter in place of
    ''' the PDF ones.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        If Me.DataGridView1.RowCount = 0 Then
            MsgBox("فاقد اطلاعات", MsgBoxStyle.Information, "پیام")
            Exit Sub
        End If
        Dim txt_st As StiText

        txt_st = StiReport1.GetComponentByName("Text_edare")
        txt_st.Text = Txt_edare.Text

        txt_st = StiReport1.GetComponentByName("Text_madrase")
        txt_st.Text = Txt_madrase.Text

        txt_st = StiReport1.GetComponentByName("Text_dars")
        txt_st.Text = "نام درس: " & Txt_darss.Text

        txt_st = StiReport1.GetComponentByName("Text_reshte")
        txt_st.Text = "رشته: " & Txt_reshte.Text

        txt_st = StiReport1.GetComponentByName("Text_date")
        txt_st.Text = Txt_date.Text

        txt_st = StiReport1.GetComponentByName("Text_time")
        txt_st.Text = Txt_time.Text

        txt_st = StiReport1.GetComponentByName("Text_modat")
        txt_st.Text = Txt_modat.Text & " دقیقه"

        txt_st = StiReport1.GetComponentByName("Text_dabir")
        txt_st.Text = Txt_dabir.Text

        txt_st = StiReport1.GetComponentByName("Text_paye")
        txt_st.Text = "پایه: " & Txt_paye.Text

        Dim myfont As New Font("b nazanin", 12)
        txt_st = StiReport1.GetComponentByName("Text10")
        txt_st.Font = myfont

        Dim fil_save As New SaveFileDialog()

        fil_save.FileName = "Word Files"
        fil_save.Filter = "Word File (*.DOCX , *.docx)|*.docx ; *.DOCX"
        fil_save.Title = "مسیر ذخیره سازی را مشخص کنید"

        If Not fil_save.ShowDialog() = DialogResult.OK Then Exit Sub

        ' ایجاد نمایه جدید از گزارشها
        Dim word_export As New Stimulsoft.Report.Export.StiWord2007ExportService

        ' ثبت منبع گزارشها جهت اتصال به اطلاعات گزارش
        StiReport1.RegData(DataSet1)

        ' ایجاد گزارش
        StiReport1.Render()

        ' ذخیره گزارشها 
        word_export.ExportWord(StiReport1, fil_save.FileName)
        StiReport1.ResetRenderedState()

        Process.Start("explorer.exe", "/select," & fil_save.FileName)
    End Sub
End Class
