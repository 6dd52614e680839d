''' <summary>
''' Checks the program from outside and its main form from inside. One test starts the executable
''' under mono and waits for a new X window with the main title. The others build Form1, check its
''' layout, fields, toolbar and totals, and handle the about box from the callback given to
''' DialogWatch.
''' </summary>
Public Class FormTests
    ''' <summary>How many X windows have Form1's title.</summary>
    Private Shared Function TitledWindows() As Integer
        ' xdotool lists every named window and prints each title. grep -cF counts the lines that
        ' hold the title as a fixed string, printing 0 when none match, so the output parses as a
        ' number.
        Dim count As Process = Process.Start(New ProcessStartInfo("sh", "-c 'for w in $(xdotool search --name .); do xdotool getwindowname $w; done | grep -cF ""طراحی آزمونهای تشریحی شرکت نمونه""'") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Reading the output to its end before waiting keeps a full pipe from blocking the shell.
        Dim text As String = count.StandardOutput.ReadToEnd()
        count.WaitForExit()
        Return CInt(text)
    End Function

    <Fact>
    Public Sub TheProgramStartsOnItsMainWindow()
        ' Counting first keeps windows of an instance that is already open from passing the test.
        Dim before As Integer = TitledWindows()
        Dim program As Process = Process.Start("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Azemoondrarotor.exe") & """")
        Dim shown As Boolean = False
        ' Polls once a second for up to a minute. It stops early when the window shows or the
        ' program has exited.
        For i As Integer = 1 To 60
            Threading.Thread.Sleep(1000)
            shown = TitledWindows() > before
            If shown OrElse program.HasExited Then Exit For
        Next
        If Not program.HasExited Then program.Kill()
        Assert.True(shown)
    End Sub

    <Fact>
    Public Sub TheMainWindowShowsItsFieldsToolbarAndZeroTotals()
        Dim form As Form1 = NewForm()
        Assert.Equal(RightToLeft.Yes, form.RightToLeft)
        Assert.True(form.RightToLeftLayout)
        ' TextBoxBase also counts masked and rich text boxes. Only direct children of GroupBox1
        ' are counted.
        Assert.Equal(9, form.GroupBox1.Controls.OfType(Of TextBoxBase)().Count())
        Assert.Equal({"افزودن سوال جدید", "حذف ردیف انتخاب شده", "چاپ", "تبدیل به ..", "پاک کردن همه", "درباره..."},
                     form.ToolStrip1.Items.OfType(Of ToolStripItem)().Where(Function(i) Not TypeOf i Is ToolStripSeparator).Select(Function(i) i.Text).ToArray())
        Assert.NotNull(form.ToolStrip1.BackgroundImage)
        Assert.Equal("0", form.Label_tedad.Text)
        Assert.Equal("0", form.Label_nomre.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub AboutShowsTheTitleAndVersionAndOkClosesIt()
        Dim form As Form1 = NewForm()
        Dim title As String = Nothing, version As String = Nothing, closed As Boolean = False
        Using watch As New DialogWatch(Sub(about)
                                           title = about.Text
                                           ' Controls(name) looks only among the about box's
                                           ' direct children, so the label and the button must sit
                                           ' on the form itself.
                                           version = about.Controls("LabelVersion").Text
                                           CType(about.Controls("OKButton"), Button).PerformClick()
                                           closed = Not about.Visible
                                       End Sub)
            form.ToolStripButton6.PerformClick()
        End Using
        Dim info As New ApplicationServices.AssemblyInfo(GetType(Form1).Assembly)
        ' Contains is used, not Equal, because the dialog puts a Persian prefix before the title
        ' and before the version.
        Assert.Contains(info.Title, title)
        Assert.Contains(info.Version.ToString(), version)
        Assert.True(closed)
        form.Close()
    End Sub
End Class
