Imports System.IO

''' <summary>
''' Reads and writes an INI file of [SECTION] headers and KEY=VALUE lines. Section and key names
''' ignore case. A missing file reads as empty and is created by the first Write.
''' </summary>
Public Class IniReader

    ''' <summary>
    ''' Set once by the constructor; each read and write reopens this file, so nothing is cached
    ''' between calls.
    ''' </summary>
    Private FileName As String

    Public Sub New(ByVal path As String)
        FileName = path
    End Sub

    Private Function ReadLines() As List(Of String)
        If File.Exists(FileName) Then Return New List(Of String)(File.ReadAllLines(FileName))
        Return New List(Of String)
    End Function

    ''' <summary>
    ''' Finds the section's header line and the key's line in it; -1 where either is missing.
    ''' </summary>
    Private Sub Find(ByVal lines As List(Of String), ByVal section As String, ByVal key As String, ByRef sectionLine As Integer, ByRef keyLine As Integer)
        sectionLine = -1
        keyLine = -1
        For i As Integer = 0 To lines.Count - 1
            Dim line As String = lines(i).Trim
            If line.StartsWith("[") Then
                ' A header after the matched section ends the search, so a key is only looked up
                ' inside its own section, and a repeated section later in the file is never
                ' reached.
                If sectionLine >= 0 Then Exit For
                If String.Equals(line.Trim("["c, "]"c).Trim, section, StringComparison.OrdinalIgnoreCase) Then sectionLine = i
            ElseIf sectionLine >= 0 AndAlso line.Contains("=") Then
                ' The key is the text before the first "=", and the first match wins. For "a =
                ' b=c" the key is "a".
                If String.Equals(line.Substring(0, line.IndexOf("=")).Trim, key, StringComparison.OrdinalIgnoreCase) Then
                    keyLine = i
                    Exit For
                End If
            End If
        Next
    End Sub

    Public Function ReadString(ByVal section As String, ByVal key As String, ByVal def As String) As String
        Dim lines As List(Of String) = ReadLines()
        Dim sectionLine, keyLine As Integer
        Find(lines, section, key, sectionLine, keyLine)
        If keyLine < 0 Then Return def
        ' The value is everything after the first "=", trimmed, so "a = b=c" gives "b=c".
        Return lines(keyLine).Substring(lines(keyLine).IndexOf("=") + 1).Trim
    End Function

    Public Function ReadBoolean(ByVal section As String, ByVal key As String, ByVal def As Boolean) As Boolean
        ' Upper-casing makes "true", "True" and "1" all read as True. Any other text, including a
        ' missing key, returns def.
        Dim value As String = ReadString(section, key, "").ToUpper
        If value = "TRUE" Or value = "1" Then Return True
        If value = "FALSE" Or value = "0" Then Return False
        Return def
    End Function

    Public Sub Write(ByVal section As String, ByVal key As String, ByVal value As String)
        Dim lines As List(Of String) = ReadLines()
        Dim sectionLine, keyLine As Integer
        Find(lines, section, key, sectionLine, keyLine)
        If keyLine >= 0 Then
            ' The rewritten line uses the caller's key spelling and drops the old spacing.
            lines(keyLine) = key & "=" & value
        ElseIf sectionLine >= 0 Then
            ' A new key goes directly under the header, ahead of the section's existing keys.
            lines.Insert(sectionLine + 1, key & "=" & value)
        Else
            ' A missing section is appended at the end of the file with its single key.
            lines.Add("[" & section & "]")
            lines.Add(key & "=" & value)
        End If
        File.WriteAllLines(FileName, lines)
    End Sub

    Public Sub Write(ByVal section As String, ByVal key As String, ByVal value As Boolean)
        ' Boolean.ToString gives "True" or "False", which ReadBoolean reads back.
        Write(section, key, value.ToString)
    End Sub

End Class
