Imports System.Reflection

' Windows Forms is driven from one thread at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the next window that a click opens: its timer, started before the click, ticks inside
''' the modal loop, finds the new form and hands it to the answer.
''' </summary>
Friend Class DialogWatch
    Implements IDisposable
    Public Seen As Form
    Public Message As String
    Private ReadOnly timer As New Timer With {.Interval = 200}

    Public Sub New(ByVal answer As Action(Of Form))
        Dim before As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) Not before.Contains(x))
                                   If dialog Is Nothing Then Return
                                   timer.Stop()
                                   Seen = dialog
                                   ' Mono's message box keeps its text in this field.
                                   Dim text As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                   If text IsNot Nothing Then Message = CStr(text.GetValue(dialog))
                                   answer(dialog)
                               End Sub
        timer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class

Friend Module Ui
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "azemoon-tests")

    ''' <summary>A shown Form1 whose Setting.ini, in an emptied folder of the tests, holds the given text or is absent.</summary>
    Public Function NewForm(Optional ByVal settings As String = Nothing) As Form1
        If Directory.Exists(Folder) Then Directory.Delete(Folder, True)
        Directory.CreateDirectory(Folder)
        inipath = Folder + "\Setting.ini"
        If settings IsNot Nothing Then File.WriteAllText(Path.Combine(Folder, "Setting.ini"), settings)
        Dim form As New Form1()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Public Sub AddQuestion(ByVal form As Form1, ByVal text As String, ByVal mark As Decimal, Optional ByVal lines As Integer = 0)
        form.Txt_matn.Text = text
        form.Numeric_barom.Value = mark
        form.Numeric_line.Value = lines
        form.ToolStripButton1.PerformClick()
    End Sub

    Public Sub Close(ByVal dialog As Form)
        dialog.Close()
    End Sub

    ''' <summary>
    ''' Types keys, as xdotool names them, into the focused control, with the pointer over it:
    ''' with no window manager, X sends the keys to the window under the pointer.
    ''' </summary>
    Public Sub PressKeys(ByVal focused As Control, ByVal keys As String)
        Dim point As Point = focused.PointToScreen(New Point(2, 2))
        Dim xdotool As Process = Process.Start("xdotool", String.Format("mousemove {0} {1} key {2}", point.X, point.Y, keys))
        While Not xdotool.HasExited
            Application.DoEvents()
        End While
        For i As Integer = 1 To 20
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Next
    End Sub
End Module
