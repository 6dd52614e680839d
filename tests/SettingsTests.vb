''' <summary>
''' Checks that the office and school names round-trip through Setting.ini; each test starts from
''' NewForm, which empties the test folder and writes the given ini text first.
''' </summary>
Public Class SettingsTests
    Private Shared ReadOnly IniFile As String = Path.Combine(Folder, "Setting.ini")

    Private Shared Sub PrintAndClosePreview(ByVal form As Form1)
        ' The watch starts before the click because the preview is modal; its timer closes the
        ' preview so the click returns.
        Using watch As New DialogWatch(AddressOf Close)
            form.ToolStripButton2.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub NamesGivenAtPrintComeBackInTheNextForm()
        Dim form As Form1 = NewForm()
        Assert.Equal("اداره آموزش و پرورش شهرستان", form.Txt_edare.Text)
        Assert.Equal("دبیرستان غیرانتفاهی", form.Txt_madrase.Text)
        form.Txt_edare.Text = "اداره آموزش و پرورش ناحیه یک"
        form.Txt_madrase.Text = "دبیرستان فردوسی"
        AddQuestion(form, "سوال", 1D)
        ' A question is added so there is something to print; the new names are expected in the
        ' next Form1 only after this print.
        PrintAndClosePreview(form)
        form.Close()
        Dim again As New Form1()
        again.Show()
        Assert.Equal("اداره آموزش و پرورش ناحیه یک", again.Txt_edare.Text)
        Assert.Equal("دبیرستان فردوسی", again.Txt_madrase.Text)
        again.Close()
    End Sub

    ''' <summary>
    ''' A wrong section name or a missing key must both give the default names.
    ''' </summary>
    <Theory>
    <InlineData("[Other]" & vbCrLf & "edare_name=x" & vbCrLf)>
    <InlineData("[Genral]" & vbCrLf & "other=y" & vbCrLf)>
    Public Sub AMissingSectionOrKeyGivesTheDefault(ByVal settings As String)
        NewForm(settings).Close()
        Assert.Equal("اداره آموزش و پرورش شهرستان", edare_name)
        Assert.Equal("دبیرستان غیرانتفاهی", madrase_name)
    End Sub

    <Fact>
    Public Sub AWriteKeepsTheOtherSectionsAndKeys()
        NewForm("[Other]" & vbCrLf & "a=1" & vbCrLf & "[Genral]" & vbCrLf & "madrase_name=قدیم" & vbCrLf & "b=2" & vbCrLf).Close()
        edare_name = "اداره"
        madrase_name = "مدرسه"
        ' Assigning is expected to rewrite madrase_name in place, append edare_name to [Genral],
        ' and keep the other lines in order.
        Assert.Equal({"[Other]", "a=1", "[Genral]", "madrase_name=مدرسه", "b=2", "edare_name=اداره"}, File.ReadAllLines(IniFile))
        Assert.Equal("اداره", edare_name)
    End Sub
End Class
