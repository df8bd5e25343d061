''' <summary>
''' Settings in a plain INI file: a [section] line, then Key=Value lines. Keys and sections are
''' matched without regard to case, as the Windows profile functions do.
''' </summary>
Public Class clsIni

    ReadOnly strFilename As String

    Public Sub New(ByVal Filename As String)
        strFilename = Filename
    End Sub

    ''' <summary>
    ''' The value of Key in Section, or Default when the file, the section or the key is missing.
    ''' </summary>
    Public Function GetString(ByVal Section As String, ByVal Key As String, ByVal [Default] As String) As String
        Dim lines = ReadLines()
        Dim i = FindKey(lines, Section, Key, Nothing)
        If i < 0 Then Return [Default]
        Return lines(i).Substring(lines(i).IndexOf("=") + 1)
    End Function

    ''' <summary>
    ''' Sets Key in Section to Value, creating the file, the section or the key as needed and
    ''' keeping every other line.
    ''' </summary>
    Public Sub WriteString(ByVal Section As String, ByVal Key As String, ByVal Value As String)
        Dim lines = ReadLines()
        Dim sectionEnd As Integer
        Dim i = FindKey(lines, Section, Key, sectionEnd)
        If i >= 0 Then
            lines(i) = Key & "=" & Value
        ElseIf sectionEnd >= 0 Then
            lines.Insert(sectionEnd, Key & "=" & Value)
        Else
            lines.Add("[" & Section & "]")
            lines.Add(Key & "=" & Value)
        End If
        IO.File.WriteAllLines(strFilename, lines)
    End Sub

    Private Function ReadLines() As List(Of String)
        If Not IO.File.Exists(strFilename) Then Return New List(Of String)
        Return New List(Of String)(IO.File.ReadAllLines(strFilename))
    End Function

    ''' <summary>
    ''' The index of the Key=Value line inside [Section], or -1. SectionEnd is set to the index just past
    ''' the section's last line, or to -1 when there is no such section.
    ''' </summary>
    Private Shared Function FindKey(ByVal lines As List(Of String), ByVal Section As String, ByVal Key As String, ByRef SectionEnd As Integer) As Integer
        Dim inSection As Boolean = False
        SectionEnd = -1
        For i As Integer = 0 To lines.Count - 1
            Dim line As String = lines(i).Trim()
            If line.StartsWith("[") Then
                inSection = String.Equals(line, "[" & Section & "]", StringComparison.OrdinalIgnoreCase)
            ElseIf inSection AndAlso line.Contains("=") AndAlso
                   String.Equals(line.Substring(0, line.IndexOf("=")).Trim(), Key, StringComparison.OrdinalIgnoreCase) Then
                Return i
            End If
            If inSection AndAlso line <> "" Then SectionEnd = i + 1
        Next
        Return -1
    End Function
End Class
