Imports System.IO
Imports System.Text
''' <summary>
''' Reads and writes one key of an INI file; every call goes to the file, nothing is cached.
''' </summary>
Public Class INIAccess
    ''' <summary>
    ''' The value of Key under [Section], or DefaultValue when the file, the section or the key is missing.
    ''' </summary>
    Public Function INIRead(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String, ByVal DefaultValue As String) As String
        If Not File.Exists(INIPath) Then Return DefaultValue
        Dim lines As New List(Of String)(File.ReadAllLines(INIPath, Encoding.UTF8))
        Dim keyLine As Integer = Find(lines, SectionName, KeyName, Nothing)
        If keyLine = -1 Then Return DefaultValue
        Return lines(keyLine).Substring(lines(keyLine).IndexOf("=") + 1).Trim()
    End Function

    ''' <summary>
    ''' Sets Key under [Section], adding the file, the section or the key as needed; other lines stay as they were.
    ''' </summary>
    Public Sub INIWrite(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String, ByVal Value As String)
        Dim lines As New List(Of String)
        If File.Exists(INIPath) Then lines.AddRange(File.ReadAllLines(INIPath, Encoding.UTF8))
        Dim sectionEnd As Integer
        Dim keyLine As Integer = Find(lines, SectionName, KeyName, sectionEnd)
        If keyLine <> -1 Then
            lines(keyLine) = KeyName & "=" & Value
        Else
            If sectionEnd = -1 Then
                lines.Add("[" & SectionName & "]")
                sectionEnd = lines.Count
            End If
            lines.Insert(sectionEnd, KeyName & "=" & Value)
        End If
        File.WriteAllLines(INIPath, lines, Encoding.UTF8)
    End Sub

    ''' <summary>
    ''' The line of Key under [Section], or -1; SectionEnd is the line after the section's last entry, or -1 without the section.
    ''' </summary>
    Private Shared Function Find(ByVal lines As List(Of String), ByVal SectionName As String, ByVal KeyName As String, ByRef SectionEnd As Integer) As Integer
        Dim inSection As Boolean = False
        SectionEnd = -1
        For i As Integer = 0 To lines.Count - 1
            Dim t As String = lines(i).Trim()
            If t.StartsWith("[") AndAlso t.EndsWith("]") Then
                inSection = String.Equals(t.Substring(1, t.Length - 2).Trim(), SectionName, StringComparison.OrdinalIgnoreCase)
                If inSection Then SectionEnd = i + 1
            ElseIf inSection AndAlso t.Contains("=") AndAlso String.Equals(t.Substring(0, t.IndexOf("=")).Trim(), KeyName, StringComparison.OrdinalIgnoreCase) Then
                Return i
            ElseIf inSection AndAlso t <> "" Then
                SectionEnd = i + 1
            End If
        Next
        Return -1
    End Function
End Class
