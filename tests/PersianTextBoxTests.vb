''' <summary>
''' Exercises PersianTextBox on Form1's fields and on bare forms. FocusOn gives a box focus and lets
''' the focus handlers run before PressKeys sends keys by name.
''' </summary>
Public Class PersianTextBoxTests
    Private Shared Sub FocusOn(ByVal form As Form, ByVal box As Control)
        form.Activate()
        box.Focus()
        ' Twenty rounds of DoEvents with 10 ms sleeps, about 200 ms in all, let the Enter and
        ' GotFocus events run before keys arrive.
        For i As Integer = 1 To 20
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Next
    End Sub

    <Theory>
    <InlineData("Txt_edare", "Txt_madrase")>
    <InlineData("Txt_date", "Txt_time")>
    Public Sub EnterInAHeaderFieldMovesToTheNextOne(ByVal field As String, ByVal nextField As String)
        Dim form As Form1 = NewForm()
        ' Find with True searches nested containers such as group boxes. Index 0 takes the first
        ' match.
        Dim box As Control = form.Controls.Find(field, True)(0)
        Dim text As String = box.Text
        FocusOn(form, box)
        PressKeys(box, "Return")
        Assert.Equal(nextField, form.ActiveControl.Name)
        Assert.Equal(text, box.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub TheDurationTakesDigitsAndBackspaceOnly()
        Dim form As Form1 = NewForm()
        FocusOn(form, form.Txt_modat)
        ' The a is refused and BackSpace removes the 3, which leaves 124.
        PressKeys(form.Txt_modat, "1 2 a 3 BackSpace 4")
        Assert.Equal("124", form.Txt_modat.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub GroupingFormatsAsTypedAndClearsWhatIsNoNumber()
        Dim form As New Form()
        Dim box As New PersianTextBox With {.DigitGrouping = True}
        form.Controls.Add(box)
        form.Show()
        FocusOn(form, box)
        PressKeys(box, "1 2 3 4 5 6 7")
        Assert.Equal("1,234,567", box.Text)
        ' Reformatting must leave the caret after the last character, here after the 7.
        Assert.Equal(box.TextLength, box.SelectionStart)
        Assert.Equal(1234567L, box.IntValue)
        ' Setting Text to something that is not a number empties the box.
        box.Text = "12a"
        Assert.Equal("", box.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub ColoursFollowFocusTypingAndLeaving()
        Dim form As New Form()
        Dim box As New PersianTextBox With {.FocusColor = Color.Yellow, .TypeColor = Color.Pink, .NormalColor = Color.Gray}
        Dim other As New TextBox With {.Top = 40}
        form.Controls.AddRange({box, other})
        form.Show()
        FocusOn(form, box)
        Assert.Equal(Color.Yellow, box.BackColor)
        PressKeys(box, "a")
        Assert.Equal(Color.Pink, box.BackColor)
        FocusOn(form, other)
        Assert.Equal(Color.Gray, box.BackColor)
        form.Close()
    End Sub

    ''' <summary>
    ''' The expected words use Arabic ي and ك, not Persian ی and ک, so the spelling must keep those
    ''' letters. A negative number is spelled without its sign, and a value this large gives a fixed
    ''' phrase.
    ''' </summary>
    <Theory>
    <InlineData(0, "صفر")>
    <InlineData(7, "هفت")>
    <InlineData(25, "بيست و پنج")>
    <InlineData(13, "سيزده")>
    <InlineData(100, "يكصد")>
    <InlineData(305, "سيصد و پنج")>
    <InlineData(1002003, "يك ميليون و دو هزار و سه")>
    <InlineData(-25, "بيست و پنج")>
    <InlineData(1234567890123456, "بسيار بزرگ")>
    Public Sub NumbersAreSpelledInPersian(ByVal number As Double, ByVal words As String)
        Assert.Equal(words, New PersianTextBox().Adad_to_text(number))
    End Sub

    <Fact>
    Public Sub TheBoxSpellsItsOwnValue()
        Dim box As New PersianTextBox With {.DigitGrouping = True}
        Assert.Equal("", box.StringValue)
        Assert.Equal("", box.String_Value())
        box.Text = "2500"
        Assert.Equal("دو هزار و پانصد", box.StringValue)
        ' String_Value appends a unit word: ریال by default, or the one passed in.
        Assert.Equal("دو هزار و پانصد ریال", box.String_Value())
        Assert.Equal("دو هزار و پانصد تومان", box.String_Value("تومان"))
        box.DigitGrouping = False
        box.Text = "1234.5"
        ' The fraction is dropped: 1234.5 is spelled as 1234, and 0.5 as zero.
        Assert.Equal("يك هزار و دويست و سي و چهار", box.StringValue)
        box.Text = "0.5"
        Assert.Equal("صفر", box.StringValue)
        box.Text = "  متن  "
        Assert.Equal("متن", box.TrimText)
    End Sub
End Class
