' Extends the standard text box for numeric entry. Enter can act as Tab, keys can be limited to
' digits, and the text can be regrouped with thousands separators as it changes. The back colour
' follows focus, typing and leaving the box. The value can be read back as an integer or spelled
' out in Persian words: Adad_to_text splits the number into three-digit groups, num_to_text spells
' each group, and the groups are then joined with their scale words.
Imports System.Windows.Forms
Imports System.Windows.Forms.ToolStripRenderMode
Imports System.Windows.Forms.Padding
Imports System.Drawing.Drawing2D
<ToolboxBitmap(GetType(System.Windows.Forms.TextBox))> Public Class PersianTextBox
    Inherits System.Windows.Forms.TextBox
    Dim _TabKey As Boolean = False
    Private _JustNum As Boolean = False
    Private _DigitGrouping As Boolean = False

    ''' <summary>
    ''' All three colours default to white, so focus and typing give no visible change until they
    ''' are set.
    ''' </summary>
    Private _FocusColor As Color = Color.White
    Private _TypeColor As Color = Color.White
    Private _NormalColor As Color = Color.White
    Private Sub txt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        Me.BackColor = FocusColor
    End Sub
    Private Sub txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If TabKey = True Then
            Select Case e.KeyCode
                Case Keys.Enter
                    e.SuppressKeyPress = True
                    ' Enter is swallowed so no character reaches the box, and ProcessDialogKey
                    ' with Tab moves focus to the next control as the Tab key would.
                    ProcessDialogKey(Keys.Tab)
            End Select
        End If
    End Sub
    Private Sub txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If _JustNum = True Then
            ' Backspace is exempted so deleting still works; any key whose character IsNumeric
            ' rejects, such as a letter, is discarded.
            If Not IsNumeric(e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
                e.Handled = True
            End If
        End If

    End Sub
    Private Sub txt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        Me.BackColor = NormalColor


    End Sub
    Private Sub txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.TextChanged
        If DigitGrouping = True Then
            Try
                If Me.Text <> "" Then
                    ' Reformats the whole text with no decimals and digit grouping, so 1234567
                    ' becomes 1,234,567 under a culture whose group separator is a comma; a
                    ' fraction is rounded away.
                    Me.Text = FormatNumber(Me.Text, 0, Microsoft.VisualBasic.TriState.True)
                    Me.Select(Me.TextLength, 0)
                Else
                    Me.Text = ""
                End If
            Catch ex As Exception
                ' Text that FormatNumber cannot convert, such as pasted letters, clears the box
                ' instead of raising an error.
                Text = ""
            End Try
        End If
        ' Runs after every change, grouped or not, so the box shows TypeColor from the first edit
        ' until it loses focus.
        Me.BackColor = TypeColor
    End Sub
    ''' <summary>
    ''' Spells one group from 0 to 999, which is the only range Adad_to_text passes in; zero gives
    ''' an empty string.
    ''' </summary>
    Function num_to_text(ByVal Number As Integer) As String
        Dim a As String = ""
        Dim c(3) As Byte
        Dim i, j As Long
        j = Len(Trim(Str(Number)))
        If Number = 0 Then Return ""
        If Number = 100 Then Return "يكصد"
        If j = 2 Then c(1) = 0
        If j = 1 Then
            c(1) = 0
            c(2) = 0
        End If
        For i = 1 To j
            ' Right-aligns the digits so c(1) holds hundreds, c(2) tens and c(3) units; for 45, j
            ' is 2 and the loop sets c(3)=5 and c(2)=4, leaving c(1) at 0.
            c(3 - i + 1) = CByte(Mid(Trim(Str(Number)), j - i + 1, 1))
        Next i
        Select Case c(1)
            Case 1
                a = "يكصد"
            Case 2
                a = "دويست"
            Case 3
                a = "سيصد"
            Case 4
                a = "چهارصد"
            Case 5
                a = "پانصد"
            Case 6
                a = "ششصد"
            Case 7
                a = "هفتصد"
            Case 8
                a = "هشتصد"
            Case 9
                a = "نهصد"
        End Select
        ' A tens digit of 1 picks one teen word from the units digit, so the units step below
        ' skips that case.
        Select Case c(2)
            Case 1
                Select Case c(3)
                    Case 0
                        a += " و ده"
                    Case 1
                        a += " و يازده"
                    Case 2
                        a += " و دوازده"
                    Case 3
                        a += " و سيزده"
                    Case 4
                        a += " و چهارده"
                    Case 5
                        a += " و پانزده"
                    Case 6
                        a += " و شانزده"
                    Case 7
                        a += " و هفده"
                    Case 8
                        a += " و هجده"
                    Case 9
                        a += " و نوزده"
                End Select
            Case 2
                a += " و بيست"
            Case 3
                a += " و سي"
            Case 4
                a += " و چهل"
            Case 5
                a += " و پنجاه"
            Case 6
                a += " و شصت"
            Case 7
                a += " و هفتاد"
            Case 8
                a += " و هشتاد"
            Case 9
                a += " و نود"
        End Select
        If c(2) <> 1 Then
            Select Case c(3)
                Case 1
                    a += " و يك"
                Case 2
                    a += " و دو"
                Case 3
                    a += " و سه"
                Case 4
                    a += " و چهار"
                Case 5
                    a += " و پنج"
                Case 6
                    a += " و شش"
                Case 7
                    a += " و هفت"
                Case 8
                    a += " و هشت"
                Case 9
                    a += " و نه"
            End Select
        End If
        ' Every tens and units word starts with the three-character " و " connector; with no
        ' hundreds word it would lead the text, so for numbers under 100 it is cut off, and 45
        ' becomes the words for forty and five joined once.
        a = IIf(j < 3, Microsoft.VisualBasic.Right(a, Microsoft.VisualBasic.Len(a) - 3), a)
        Return a

    End Function
    ''' <summary>
    ''' Spells a number in up to five three-digit groups: trillion, billion, million, thousand,
    ''' units. The sign and any fraction are dropped, and more than 15 digits gives a fixed phrase
    ''' instead.
    ''' </summary>
    Function Adad_to_text(ByVal Number As Double) As String
        Dim c As Boolean

        Dim j As Byte
        Dim Fa(5) As Double
        Dim I, K As Byte
        Dim S As String

        ' Fix drops the fraction first, so any value between -1 and 1 gives the word for zero.
        If Fix(Number) = 0 Then Return "صفر"
        If Number < 0 Then
            Number *= -1
        End If
        S = Trim(Str(Fix(Number)))
        K = CByte(Len(S))
        If K > 15 Then Return "بسيار بزرگ"

        ' Left-pads to 15 digits so each three-digit group sits at a fixed position, trillions
        ' first.
        For I = 1 To 15 - K
            S = "0" & S
        Next I
        ' Int(K / 3 + 0.99) rounds up, so only groups holding digits are read; for 1234567, K is
        ' 7, three groups are read, and Fa(5)=567, Fa(4)=234, Fa(3)=1.
        For I = 1 To CByte(Int(K / 3 + 0.99))
            Fa(5 - I + 1) = Val(Mid(S, 3 * (5 - I) + 1, 3))
        Next I
        ' c records that a group has already been written, so each later group is prefixed with
        ' the connector; zero groups are skipped, so 1000005 joins only the million and unit
        ' words.
        c = False : S = ""
        For I = 1 To 5
            If Fa(I) <> 0 Then
                Select Case I - 1
                    Case 0
                        S += num_to_text(CInt(Fa(I))) + " تريليون"
                        c = True
                    Case 1
                        S = S & IIf(c, " و ", "") & num_to_text(CInt(Fa(I))) & " ميليارد"
                        c = True
                    Case 2
                        S = S & IIf(c, " و ", "") & num_to_text(CInt(Fa(I))) & " ميليون"
                        c = True
                    Case 3
                        S = S & IIf(c, " و ", "") & num_to_text(CInt(Fa(I))) & " هزار"
                        c = True
                    Case 4
                        S = S & IIf(c, " و ", "") & num_to_text(CInt(Fa(I)))
                End Select
            End If
        Next I
        Return S
    End Function
    Function String_Value(Optional ByVal Cur As String = "ریال") As String
        If Me.TextLength > 0 Then
            ' Text is passed where a Double is expected and converted implicitly; an empty box
            ' gives an empty string rather than the word for zero.
            Return Adad_to_text(Text) + " " + Cur
        Else
            Return ""
        End If
    End Function
    Property FocusColor() As Color
        Get
            Return _FocusColor
        End Get
        Set(ByVal value As Color)
            _FocusColor = value
        End Set
    End Property
    Property TypeColor() As Color
        Get
            Return _TypeColor
        End Get
        Set(ByVal value As Color)
            _TypeColor = value
        End Set
    End Property
    Property NormalColor() As Color
        Get
            Return _NormalColor
        End Get
        Set(ByVal value As Color)
            _NormalColor = value
        End Set
    End Property
    ReadOnly Property StringValue() As String
        Get
            If Me.TextLength > 0 Then
                Return Adad_to_text(Text)
            Else
                Return ""
            End If
        End Get
    End Property
    Property DigitGrouping() As Boolean
        Get
            Return _DigitGrouping
        End Get
        Set(ByVal value As Boolean)
            _DigitGrouping = value
        End Set
    End Property
    Property TabKey() As Boolean
        Get
            Return _TabKey
        End Get
        Set(ByVal value As Boolean)
            _TabKey = value
        End Set
    End Property
    Property JustNum() As Boolean
        Get
            Return _JustNum
        End Get
        Set(ByVal value As Boolean)
            _JustNum = value
        End Set
    End Property
    ReadOnly Property IntValue() As Long
        Get
            If Me.TextLength > 0 Then
                ' Separators added by DigitGrouping are removed first because Val stops at the
                ' first character it cannot read, so 1,250 would give 1.
                Dim nowtext As String = Me.Text.Replace(",", "")
                Return Val(nowtext)
            Else
                Return 0
            End If
        End Get
    End Property
    ReadOnly Property TrimText() As String
        Get
            Return Text.Trim
        End Get
    End Property
End Class
