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
        Dim inSection As Boolean = False
        For Each line As String In File.ReadAllLines(INIPath, Encoding.UTF8)
            Dim t As String = line.Trim()
            If t.StartsWith("[") AndAlso t.EndsWith("]") Then
                inSection = String.Equals(t.Substring(1, t.Length - 2).Trim(), SectionName, StringComparison.OrdinalIgnoreCase)
            ElseIf inSection AndAlso t.Contains("=") AndAlso String.Equals(t.Substring(0, t.IndexOf("=")).Trim(), KeyName, StringComparison.OrdinalIgnoreCase) Then
                Return t.Substring(t.IndexOf("=") + 1).Trim()
            End If
        Next
        Return DefaultValue
    End Function

    ''' <summary>
    ''' Sets Key under [Section], adding the file, the section or the key as needed; other lines stay as they were.
    ''' </summary>
    Public Sub INIWrite(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String, ByVal Value As String)
        Dim lines As New List(Of String)
        If File.Exists(INIPath) Then lines.AddRange(File.ReadAllLines(INIPath, Encoding.UTF8))
        Dim sectionEnd As Integer = -1
        Dim inSection As Boolean = False
        For i As Integer = 0 To lines.Count - 1
            Dim t As String = lines(i).Trim()
            If t.StartsWith("[") AndAlso t.EndsWith("]") Then
                inSection = String.Equals(t.Substring(1, t.Length - 2).Trim(), SectionName, StringComparison.OrdinalIgnoreCase)
                If inSection Then sectionEnd = i + 1
            ElseIf inSection AndAlso t.Contains("=") AndAlso String.Equals(t.Substring(0, t.IndexOf("=")).Trim(), KeyName, StringComparison.OrdinalIgnoreCase) Then
                lines(i) = KeyName & "=" & Value
                File.WriteAllLines(INIPath, lines, Encoding.UTF8)
                Exit Sub
            ElseIf inSection AndAlso t <> "" Then
                sectionEnd = i + 1
            End If
        Next
        If sectionEnd = -1 Then
            lines.Add("[" & SectionName & "]")
            sectionEnd = lines.Count
        End If
        lines.Insert(sectionEnd, KeyName & "=" & Value)
        File.WriteAllLines(INIPath, lines, Encoding.UTF8)
    End Sub
End Class
